// Part of the plain stand-in for the product's back end: the remittance partners' routes (JALROVIO,
// WestCor, The Fund). A file to remit is one whose policy jacket the suite ordered through that
// underwriter (cpljackets) in the dates asked for and that has not been remitted yet; a file sent
// with a lender or owner policy premium is remitted (remittances: an order number, the amount) and
// is in the remittance history after, one without any is answered so. A file's policy documents for
// a partner are the documents of the jackets ordered through it and those the suite marked as policy
// uploads (lkpDocumentType 111); the documents sent for a remitted file are kept with its remittance
// (PolicyDocs), and the transmittal sheet's data are the remittances chosen. The states JALROVIO rates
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
                    ["RemitAmount"] = file.Get("TotalRemitAmount"), ["NetAmount"] = file.Get("NetAmount"),
                    ["propertyAddress"] = StoredFileProperty(file.Num("ccMasterID")).Str("PROPSTREET"), ["TrackingNumber"] = ""
                });
                row.Data["orderNumber"] = partner.ToUpperInvariant().Substring(0, 3) + "R-" + row.Key;
                Store.Save(row);
                answers.Add(new JObject { ["fileNo"] = file.Str("FileNo"), ["Message"] = "Remitted", ["readyToRemit"] = false, ["orderNumber"] = row.Data.Str("orderNumber"), ["TotalRemitAmount"] = file.Get("TotalRemitAmount") });
            }
            return new JObject { ["success"] = true, ["ErrorMessage"] = "", ["response"] = answers };
        }

        private static string[] UnderwritersOf(string partner)
        {
            string[] underwriters;
            return RemittanceUnderwriters.TryGetValue(partner, out underwriters) ? underwriters : new[] { partner };
        }

        /// <summary>The latest remittance of the client's file (by its number) to the partner, where given.</summary>
        private static Row RemittanceOf(int clientId, string fileNo, string partner)
        {
            return Store.Where("remittances", r => r.Num("ClientID") == clientId && r.Is("fileNo", fileNo) && (partner == "" || r.Is("Partner", RemittancePartner(partner)))).LastOrDefault();
        }

        private static string DocumentNames(IEnumerable<long> ids, int clientId)
        {
            return string.Join(";", ids.Select(id => TelteNex.Document(id, clientId)).Where(d => d != null).Select(d => d.Data.Str("DocumentName")));
        }

        /// <summary>The Fund's remittance of one file from its documents form: filed with its amounts and the policy document sent.</summary>
        private static JToken TheFundRemit(Args a)
        {
            var clientId = a.I("ClientID") != 0 ? a.I("ClientID") : ClientOf(a);
            if (TelteNex.File(a.L("ccMasterID")) == null) return new JObject { ["success"] = false, ["ErrorMessage"] = "The file " + a.S("FileNo") + " is not in the back end." };
            var docs = new[] { a.L("loanPolicyDocument"), a.L("ownerPolicyDocument") }.Where(id => id != 0).ToList();
            var row = Store.Add("remittances", "id", new JObject
            {
                ["ClientID"] = clientId, ["Partner"] = "TheFund", ["fileNo"] = a.S("FileNo"), ["ccMasterID"] = a.L("ccMasterID"), ["emailID"] = a.S("emailID"),
                ["CreatedDateTime"] = DateTime.Now, ["Premium"] = a["totalPremium"] as JToken ?? 0, ["TotalRemitAmount"] = a["TotalRemitAmount"] as JToken ?? 0, ["RemitAmount"] = a["TotalRemitAmount"] as JToken ?? 0,
                ["NetAmount"] = a["NetAmount"] as JToken ?? 0, ["propertyAddress"] = StoredFileProperty(a.L("ccMasterID")).Str("PROPSTREET"), ["TrackingNumber"] = "",
                ["PolicyDocs"] = DocumentNames(docs, clientId), ["PolicyDocsCount"] = docs.Count, ["Request"] = Body(a).ToString(Newtonsoft.Json.Formatting.None)
            });
            row.Data["orderNumber"] = "THER-" + row.Key;
            Store.Save(row);
            return new JObject
            {
                ["success"] = true, ["ErrorMessage"] = "",
                ["response"] = new JArray(new JObject { ["fileNo"] = a.S("FileNo"), ["Message"] = "Remitted", ["readyToRemit"] = false, ["orderNumber"] = row.Data.Str("orderNumber"), ["TotalRemitAmount"] = row.Data["TotalRemitAmount"] })
            };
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
            ["thefund/getvalidendorsements"] = a => PartnerList("TheFund", "Endorsements"),
            ["remittance/thefund/submitremittance"] = TheFundRemit,
            ["ccdata/getpolicydocuments"] = a =>
            {
                var underwriters = UnderwritersOf(a.S("Partner"));
                var jackets = Store.Where("cpljackets", j => j.Num("ClientID") == a.I("ClientID") && j.Num("CCMasterID") == a.L("ccMasterID") && !j.Is("CPLorJacket", "CPL")
                    && underwriters.Any(u => j.Is("UnderWriter", u))).Select(j => j.Data.Num("DocumentId")).ToList();
                return Rows(Store.Where("documents", d => d.Num("ClientID") == a.I("ClientID") && d.Num("CCMasterId") == a.L("ccMasterID")
                    && (jackets.Contains(d.Num("DocumentID")) || d.Num("lkpDocumentType") == 111)));
            },
            // the documents chosen for each remitted file, kept with its latest remittance
            ["remittance/submitpolicydocuments"] = a =>
            {
                var missing = new List<string>();
                foreach (var file in (a["files"] as JArray ?? new JArray()).OfType<JObject>())
                {
                    var row = RemittanceOf(a.I("ClientID"), file.Str("fileNo"), "");
                    if (row == null) { missing.Add(file.Str("fileNo")); continue; }
                    var ids = (file.Get("documentids") as JArray ?? new JArray()).Select(t => (long)t).ToList();
                    row.Data["PolicyDocs"] = DocumentNames(ids, a.I("ClientID"));
                    row.Data["PolicyDocsCount"] = ids.Count;
                    row.Data["PolicyDocIDs"] = new JArray(ids);
                    Store.Save(row);
                }
                return new JObject { ["success"] = missing.Count == 0, ["ErrorMessage"] = missing.Count == 0 ? "" : "No remittance for " + string.Join(", ", missing) + "." };
            },
            // one record (orders) with the client, partner, date and totals, and the files remitted (files)
            ["remittance/gettransmittalsheetdata"] = a =>
            {
                var client = TelteNex.ClientById(a.I("ClientID")) ?? new JObject();
                var files = (a["remittanceFiles"] as JArray ?? new JArray()).OfType<JObject>().Select(f => RemittanceOf(a.I("ClientID"), f.Str("FileNo"), a.S("Partner"))).Where(r => r != null)
                    .Select(r => new JObject
                    {
                        ["fileNo"] = r.Data["fileNo"], ["orderNumber"] = r.Data["orderNumber"], ["propertyAddress"] = r.Data["propertyAddress"], ["Premium"] = r.Data["Premium"],
                        ["TotalRemitAmount"] = r.Data["TotalRemitAmount"], ["RemittedDate"] = When(r.Data, "CreatedDateTime").ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), ["PolicyDocs"] = r.Data.Str("PolicyDocs")
                    }).ToList();
                return new JObject
                {
                    ["TransmittalSheet"] = new JObject
                    {
                        ["orders"] = new JObject
                        {
                            ["ClientName"] = client.Str("ClientName"), ["ClientNo"] = client.Str("ClientNo"), ["Partner"] = a.S("Partner"), ["emailID"] = a.S("emailID"),
                            ["SheetDate"] = DateTime.Today.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture), ["FileCount"] = files.Count,
                            ["TotalPremium"] = files.Sum(f => Amount(f, "Premium")), ["TotalRemitAmount"] = files.Sum(f => Amount(f, "TotalRemitAmount")), ["files"] = new JArray(files)
                        }
                    }
                };
            },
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
