// Part of the plain stand-in for the product's back end: the remittance partners' routes (JALROVIO,
// WestCor, The Fund). A file to remit is one whose policy jacket the suite ordered through that
// underwriter (cpljackets) in the dates asked for and that has not been remitted yet; a file sent
// with a lender or owner policy premium is remitted (remittances: an order number, the amount) and
// is in the remittance history after, one without any is answered so. The states JALROVIO rates
// CPLs in and The Fund's endorsements are lists a person puts in the store (partnerlists).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        // The underwriter names a partner's jackets are filed under.
        private static readonly Dictionary<string, string[]> RemittanceUnderwriters = new Dictionary<string, string[]>(StringComparer.OrdinalIgnoreCase)
        {
            ["JALROVIO"] = new[] { "JALROVIO" }, ["WestCor"] = new[] { "WestCor", "Westcor", "WestcorTitleSearch" },
            ["TheFund"] = new[] { "TheFund", "TheFundCPLJacket" }, ["TheFundCPLJacket"] = new[] { "TheFund", "TheFundCPLJacket" }
        };

        private static string RemittancePartner(string partner) { return partner.StartsWith("TheFund", StringComparison.OrdinalIgnoreCase) ? "TheFund" : partner; }

        private static DateTime When(JObject o, string member)
        {
            DateTime d;
            return DateTime.TryParse(o.Str(member), CultureInfo.InvariantCulture, DateTimeStyles.None, out d) ? d : DateTime.MinValue;
        }

        private static JToken RemittanceFiles(Args a)
        {
            var partner = a.S("partner");
            string[] underwriters;
            if (!RemittanceUnderwriters.TryGetValue(partner, out underwriters)) underwriters = new[] { partner };
            DateTime from, to;
            DateTime.TryParse(a.S("FromDate"), CultureInfo.InvariantCulture, DateTimeStyles.None, out from);
            if (!DateTime.TryParse(a.S("ToDate"), CultureInfo.InvariantCulture, DateTimeStyles.None, out to)) to = DateTime.MaxValue.AddDays(-1);
            var remitted = Store.Where("remittances", r => r.Num("ClientID") == a.I("ClientID") && r.Is("Partner", RemittancePartner(partner))).Select(r => r.Data.Num("ccMasterID")).ToList();
            var files = Store.Where("cpljackets", j => j.Num("ClientID") == a.I("ClientID") && j.Is("CPLorJacket", "Jacket") && underwriters.Any(u => j.Is("UnderWriter", u))
                    && When(j, "CreatedDateTIme").Date >= from.Date && When(j, "CreatedDateTIme").Date <= to.Date)
                .Select(j => j.Data.Num("CCMasterID")).Distinct().Where(id => !remitted.Contains(id)).Select(id => TelteNex.File(id)).Where(f => f != null)
                .Select(f =>
                {
                    var property = StoredFileProperty(long.Parse(f.Key));
                    return new JObject
                    {
                        ["fileNo"] = (f.Data.Get("CCMaster") as JObject ?? new JObject()).Str("FILENO"), ["ccMasterID"] = f.Key, ["TrackingNo"] = "",
                        ["PropertyAddress"] = (property.Str("PROPSTREET") + " " + property.Str("PROPCITY") + " " + property.Str("PROPSTATE")).Trim(), ["TotalRemitAmount"] = 0
                    };
                }).ToList();
            return new JObject { ["success"] = true, ["ErrorMessage"] = "", ["files"] = files.Count == 0 ? null : new JArray(files) };
        }

        private static decimal Premium(JToken policy)
        {
            decimal premium;
            return policy is JObject && decimal.TryParse(((JObject)policy).Str("PREMIUM"), NumberStyles.Any, CultureInfo.InvariantCulture, out premium) ? premium : 0;
        }

        private static JToken SubmitRemittance(Args a, string partner)
        {
            var client = TelteNex.ClientByNo(a.S("ClientNo"));
            var answers = new JArray();
            foreach (var file in (a["remittanceFiles"] as JArray ?? new JArray()).OfType<JObject>())
            {
                var premium = Premium(file.Get("lenderPolicy")) + Premium(file.Get("ownerPolicy"));
                if (premium == 0)
                {
                    answers.Add(new JObject { ["fileNo"] = file.Str("FileNo"), ["Message"] = "The file has no lender or owner policy premium to remit.", ["readyToRemit"] = false, ["orderNumber"] = "", ["TotalRemitAmount"] = 0 });
                    continue;
                }
                var row = Store.Add("remittances", "id", new JObject
                {
                    ["ClientID"] = client == null ? 0 : client.Num("ClientId"), ["Partner"] = partner, ["fileNo"] = file.Str("FileNo"), ["ccMasterID"] = file.Num("ccMasterID"),
                    ["emailID"] = a.S("emailID"), ["CreatedDateTime"] = DateTime.Now, ["Premium"] = premium, ["TotalRemitAmount"] = file.Get("TotalRemitAmount"),
                    ["propertyAddress"] = StoredFileProperty(file.Num("ccMasterID")).Str("PROPSTREET"), ["TrackingNumber"] = ""
                });
                row.Data["orderNumber"] = partner.ToUpperInvariant().Substring(0, 3) + "R-" + row.Key;
                Store.Save(row);
                answers.Add(new JObject { ["fileNo"] = file.Str("FileNo"), ["Message"] = "Remitted", ["readyToRemit"] = false, ["orderNumber"] = row.Data.Str("orderNumber"), ["TotalRemitAmount"] = file.Get("TotalRemitAmount") });
            }
            return new JObject { ["success"] = true, ["ErrorMessage"] = "", ["response"] = answers };
        }

        private static readonly Dictionary<string, Func<Args, JToken>> RemittanceRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["remittance/jalroviogetcplratestates"] = a => new JObject { ["success"] = true, ["ErrorMessage"] = "", ["states"] = PartnerList("JALROVIO", "CPLRateStates") },
            ["remittance/jalroviogetremittancefiles"] = RemittanceFiles,
            ["remittance/westcorgetremittancefiles"] = RemittanceFiles,
            ["remittance/thefundgetremittancefiles"] = RemittanceFiles,
            ["remittance/jalroviosubmitremittancerequest"] = a => SubmitRemittance(a, "JALROVIO"),
            ["remittance/westcorsubmitremittancerequest"] = a => SubmitRemittance(a, "WestCor"),
            ["remittance/thefundsubmitremittancerequest"] = a => SubmitRemittance(a, "TheFund"),
            ["remittance/thefund/getvalidendorsements"] = a => PartnerList("TheFund", "Endorsements"),
            ["remittance/getremittancehistory"] = a =>
            {
                DateTime from, to;
                DateTime.TryParse(a.S("FromDate"), CultureInfo.InvariantCulture, DateTimeStyles.None, out from);
                if (!DateTime.TryParse(a.S("ToDate"), CultureInfo.InvariantCulture, DateTimeStyles.None, out to)) to = DateTime.MaxValue.AddDays(-1);
                return new JObject
                {
                    ["success"] = true, ["ErrorMessage"] = "",
                    ["history"] = Rows(Store.Where("remittances", r => r.Num("ClientID") == a.I("clientID") && r.Is("Partner", RemittancePartner(a.S("Partner")))
                        && When(r, "CreatedDateTime").Date >= from.Date && When(r, "CreatedDateTime").Date <= to.Date))
                };
            },
        };
    }
}
