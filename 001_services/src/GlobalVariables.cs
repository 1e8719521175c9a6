using System;

public class GlobalVariables
{

    public static DateTime EastCoastLocalTime()
    {
        DateTime utc = DateTime.UtcNow;
        // Uses the Windows zone ID, which includes daylight saving, so the offset is UTC-5 or
        // UTC-4.
        TimeZoneInfo est;
        try { est = TimeZoneInfo.FindSystemTimeZoneById("Eastern Standard Time"); }
        // Off Windows (Mono) the same zone goes by its IANA ID.
        catch (TimeZoneNotFoundException) { est = TimeZoneInfo.FindSystemTimeZoneById("America/New_York"); }
        return TimeZoneInfo.ConvertTimeFromUtc(utc, est);
    }
}
