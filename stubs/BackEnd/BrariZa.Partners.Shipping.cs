// Part of the plain stand-in for the product's back end: the shipping labels gateway (QuataNor). The
// Closers' Link user is registered with it (quatanorusers) and a file synced to it gets a token
// (quatanorfiles) for the carrier's label page; the page and its labels are the partner's, so no
// label document comes back here.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        private static readonly Dictionary<string, Func<Args, JToken>> ShippingRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["quatanor/addupdateuser"] = a =>
            {
                if ((int)((JObject)SignIn(a.S("userName"), a.S("password")))["Result"] != 0) return new JObject { ["Success"] = false, ["Message"] = "Invalid Closers' Link user." };
                var row = TelteNex.Settings("quatanorusers", a.S("userName"));
                row.Data["userName"] = a.S("userName");
                row.Data["clientID"] = a.I("clientID");
                row.Data["Updated"] = DateTime.Now;
                Store.Save(row);
                return new JObject { ["Success"] = true, ["Message"] = "" };
            },
            ["quatanor/syncfileandgetfiletoken"] = a =>
            {
                if ((int)((JObject)SignIn(a.S("UserName"), a.S("UserPWD")))["Result"] != 0) return new JObject { ["Success"] = false, ["Message"] = "Invalid Closers' Link user." };
                var file = TelteNex.File(a.I("ClientID"), a.S("fileNumber").Trim());
                if (file == null) return new JObject { ["Success"] = false, ["Message"] = "The file " + a.S("fileNumber") + " is not in the back end." };
                var token = Guid.NewGuid().ToString("N");
                Store.Add("quatanorfiles", "id", new JObject { ["ClientID"] = a.I("ClientID"), ["CCMasterID"] = long.Parse(file.Key), ["fileNumber"] = a.S("fileNumber").Trim(), ["UserName"] = a.S("UserName"), ["Token"] = token, ["Synced"] = DateTime.Now });
                return new JObject { ["Success"] = true, ["Message"] = token, ["bearerToken"] = "" };
            },
            ["quatanor/getdocument"] = a => new JObject { ["Success"] = false, ["Message"] = "No label has been created for " + a.S("fileNumber") + ".", ["content"] = "", ["docName"] = "" },
        };
    }
}
