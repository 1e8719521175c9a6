using System;

public class GlobalVariables
{

    public static DateTime EastCoastLocalTime()
    {
        DateTime utc = DateTime.UtcNow;
        // Uses the Windows zone ID, which includes daylight saving, so the offset is UTC-5 or
        // UTC-4.
        TimeZoneInfo est = TimeZoneInfo.FindSystemTimeZoneById("Eastern Standard Time");
        return TimeZoneInfo.ConvertTimeFromUtc(utc, est);
    }
}
