// Part of the plain stand-in for the product's back end: the payoff tracking and title curative
// partners' routes. reQuire: the user and password checked are the reQuire credentials the suite
// stored; the courts of a state are reQuire's Courts list a person puts in the store (partnerlists,
// keyed by state); a file sent is filed (requireorders) with an order number and comes back as the
// file's status; a file's data is checked as reQuire checks it (each existing mortgage of the file
// the suite synced needs its own book and page). Other payoff partners take an e-mailed order
// (paymenttrackings), listed by their documents route.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        private static bool RequireUser(Args a)
        {
            return Store.Where("collabcredentials", c => c.Num("ClientID") == a.I("clientID") && c.Is("CollabAgentName", "reQuire")
                && c.Is("CollabUserName", a.S("reQuireUserId")) && c.Str("CollabPassword") == a.S("reQuirePassword")).Any();
        }

        private static Row RequireOrder(Args a)
        {
            return Store.Where("requireorders", o => o.Num("clientID") == a.I("clientID") && o.Is("fileNumber", a.S("fileNumber"))).FirstOrDefault();
        }

        /// <summary>A file sent to reQuire for a section: its order number and links (GetFileManagementResponse).</summary>
        private static JToken RequireSave(Args a, string section)
        {
            if (!RequireUser(a)) return new JObject { ["OrderNo"] = 0 };
            var order = RequireOrder(a);
            if (order == null)
            {
                var n = Store.NextId("requireorders");
                order = Store.Add("requireorders", "OrderNo", new JObject
                {
                    ["clientID"] = a.I("clientID"), ["ccmasterid"] = a.L("ccmasterid"), ["fileNumber"] = a.S("fileNumber"), ["courtGuid"] = a.S("courtGuid"),
                    ["section"] = section, ["userEmail"] = a.S("userEmail"), ["DisbursementGUID"] = Guid.NewGuid().ToString(), ["DisbursementFileNumber"] = "D-" + n, ["Status"] = "Open"
                });
            }
            return new JObject { ["OrderNo"] = order.Data.Num("OrderNo"), ["ViewPrintDisbursementURL"] = "", ["EditDisbursementURL"] = "", ["ManageDisbursementURL"] = "" };
        }

        private static readonly Dictionary<string, Func<Args, JToken>> PayoffRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            // reQuire
            ["file/require/validatefilenumberuniqueness"] = a =>
            {
                if (!RequireUser(a)) return new JObject { ["IsFileNumberUnique"] = false, ["ExistingRecordDisbursementID"] = -1, ["ExistingRecordDisbursementGUID"] = "" };
                var order = RequireOrder(a);
                return new JObject
                {
                    ["IsFileNumberUnique"] = order == null, ["ExistingRecordDisbursementID"] = order == null ? 0 : order.Data.Num("OrderNo"),
                    ["ExistingRecordDisbursementGUID"] = order == null ? "" : order.Data.Str("DisbursementGUID")
                };
            },
            ["file/require/validatedatabeforesavingnewfile"] = a =>
            {
                var file = TelteNex.File(a.L("ccmasterid"));
                var mortgages = file == null ? new List<JObject>() : ((file.Data.Get("ExistMtg") as JArray) ?? new JArray()).OfType<JObject>().ToList();
                var messages = new JArray();
                if (file == null) messages.Add("The file " + a.S("fileNumber") + " is not in the back end.");
                for (var i = 0; i < mortgages.Count; i++)
                {
                    var book = mortgages[i].Str("MTGBOOKNO").Trim();
                    var page = mortgages[i].Str("MTGPAGENO").Trim();
                    if (book == "" || page == "") messages.Add("Mortgage " + (i + 1) + " has no book and page number.");
                    else if (mortgages.Take(i).Any(m => m.Str("MTGBOOKNO").Trim() == book && m.Str("MTGPAGENO").Trim() == page))
                        messages.Add("Mortgage " + (i + 1) + " has the book and page number of another mortgage.");
                }
                return messages;
            },
            ["file/require/getcourtinformationobjectsforstatecode"] = a => RequireUser(a) ? Keyed("reQuire", "Courts", a.S("stateCode")) : new JArray(),
            ["file/require/savenewfile"] = a => RequireSave(a, "PaymentTracking"),
            ["file/require/savenewfilefortitlecurative"] = a => RequireSave(a, "TitleCurative"),
            ["file/require/savenewfilefordocumentdeed"] = a => RequireSave(a, "DocumentDeed"),
            ["file/require/getfilestatus"] = a =>
            {
                var order = RequireUser(a) ? RequireOrder(a) : null;
                return new JObject
                {
                    ["DisbursementFile"] = order == null ? null : new JObject
                    {
                        ["ProviderFileIdentifier"] = order.Data.Str("DisbursementGUID"), ["DisbursementFileNumber"] = order.Data.Str("DisbursementFileNumber"),
                        ["OrderNo"] = order.Data.Str("OrderNo"), ["SettlementAgency"] = (TelteNex.ClientById(a.I("clientID")) ?? new JObject()).Str("ClientName"),
                        ["DisbursementLiens"] = order.Data.Get("DisbursementLiens") ?? new JArray()
                    }
                };
            },

            // payoff partners without a form of their own
            ["user/paymenttracking/emailorder"] = a =>
            {
                var order = PlaceOrder("paymenttrackings", a, a.S("PaymentTrackingPartner"), "Ordered", new JObject { ["DocumentType"] = "Payoff Tracking", ["NeedByDate"] = a.S("NeedByDate"), ["Userid"] = a.S("EmailID") });
                return order == null
                    ? new JObject { ["Result"] = 1, ["ErrorDescription"] = "The file " + a.S("FileNo") + " is not in the back end.", ["orderID"] = "" }
                    : new JObject { ["Result"] = 0, ["ErrorDescription"] = "", ["orderID"] = order.Str("OrderID") };
            },
        };
    }
}
