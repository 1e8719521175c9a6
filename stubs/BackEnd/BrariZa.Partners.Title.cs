// Part of the plain stand-in for the product's back end: the title search partners' routes (CATIC,
// TitleWave, AmTrust, SearchConnect/Investors, WFG). What only the partner makes (CATIC's towns and
// types, TitleWave's valid values, AmTrust's types and products, Investors' offices and products,
// WFG's FIPS codes, agencies and products) is the partner's lists a person puts in the store
// (partnerlists; a list may be keyed by state, office or agency). An order is filed (titlesearches)
// with an id and a status and listed by GetTitleSearchDocumentsByPartner; WFG's status comes back
// from the stored order. A sign-in token is made only for a user whose partner credentials the suite
// stored.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        /// <summary>A partner's list, or for a list keyed by state, office ... (a JSON object) the key's part.</summary>
        private static JToken Keyed(string partner, string list, string key)
        {
            var items = PartnerList(partner, list);
            return items is JObject ? items[key] ?? items[key.ToUpperInvariant()] ?? new JArray() : items;
        }

        /// <summary>A partner's list that is a whole answer object: success true with the members put in the store.</summary>
        private static JObject Answered(JToken stored)
        {
            var answer = stored as JObject ?? new JObject();
            answer["success"] = true;
            answer["ErrorMessage"] = "";
            return answer;
        }

        private static JToken TitleOrder(Args a, string partner, string type, string needBy, string note, string user)
        {
            var order = PlaceOrder("titlesearches", a, partner, "Ordered", new JObject { ["RequestType"] = type, ["DocumentType"] = type, ["NeedByDate"] = needBy, ["UserNote"] = note, ["Userid"] = user });
            return order == null
                ? new JObject { ["success"] = false, ["ErrorMessage"] = "The file is not in the back end.", ["orderId"] = "", ["errorMessage"] = "The file is not in the back end.", ["errorDescription"] = "The file is not in the back end." }
                : new JObject { ["success"] = true, ["ErrorMessage"] = "", ["orderId"] = order.Str("OrderID"), ["errorMessage"] = "", ["errorDescription"] = "" };
        }

        /// <summary>A token for a user who has the partner's credentials stored, else "".</summary>
        private static string Token(int clientId, string email, string agent)
        {
            return TelteNex.CollabCredential(clientId, email, agent) == null ? "" : Guid.NewGuid().ToString("N");
        }

        private static JObject StoredFileProperty(long ccMasterId)
        {
            var file = TelteNex.File(ccMasterId);
            var property = file == null ? null : file.Data.Get("Property");
            return (property is JArray ? property.FirstOrDefault() : property) as JObject ?? new JObject();
        }

        private static readonly Dictionary<string, Func<Args, JToken>> TitleRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["user/titlesearch/gettitlesearchdocumentsbypartner"] = a => OrdersOf("titlesearches", a, a.S("TitleSearchPartner")),

            // CATIC: the EULA accepted per user; towns and types by state; request types
            ["title/catic/hasacceptedeula"] = a => new JObject
            {
                ["success"] = true, ["ErrorMessage"] = "", ["EULAText"] = PartnerList("CATIC", "EULA", ""),
                ["EULAAccepted"] = TelteNex.Setting("usersettings", a.S("userName"), "CATICEULAAccepted" + a.I("ClientID")) != null
            },
            ["title/catic/upateeulaaccepted"] = a => new JObject { ["success"] = TelteNex.SetSetting("usersettings", a.S("userName"), "CATICEULAAccepted" + a.I("ClientID"), DateTime.Now), ["ErrorMessage"] = "" },
            ["title/catic/getproducttypes"] = a =>
            {
                var answer = Answered(Keyed("CATIC", "States", a.S("PropertyState")));
                foreach (var list in new[] { "town", "propertyTypes", "municipalTypes", "TransactionTypes", "productTypes" })
                    if (answer[list] == null) answer[list] = new JArray();
                return answer;
            },
            ["title/catic/getrequesttype"] = a => new JObject { ["success"] = true, ["ErrorMessage"] = "", ["productTypes"] = PartnerList("CATIC", "RequestTypes") },
            ["title/catic/submitsearch"] = a => TitleOrder(a, "CATIC", "Title Search", a.S("NeedBy"), a.S("comments"), a.S("emailAddress")),

            // TitleWave: its valid values; the county of the file's property when TitleWave lists it
            ["title/titlewave/jwt/getvalidvalues"] = a =>
            {
                var answer = Answered(PartnerList("TitleWave", "ValidValues", new JObject()));
                foreach (var list in new[] { "Counties", "UnderWriters", "OrderTypes" })
                    if (answer[list] == null) answer[list] = new JArray();
                if (answer["Companies"] == null) answer["Companies"] = new JObject();
                var county = StoredFileProperty(FileOf(a, ClientOf(a))).Str("PROPCOUNTY");
                answer["PropertyCounty"] = answer["Counties"].Any(c => string.Equals(c.ToString(), county, StringComparison.OrdinalIgnoreCase)) ? county : "";
                answer["jwtToken"] = Token(a.I("ClientID"), a.S("EmailID"), "TitleWave");
                return answer;
            },
            ["title/titlewave/jwt/submitorder"] = a => TitleOrder(a, "TitleWave", a.S("ProductType"), a.S("NeededBy"), a.S("Notes"), a.S("emailID")),

            // AmTrust
            ["underwriter/amtrust/titlesearch/getdocumenttypes"] = a => PartnerList("Amtrust", "DocumentTypes"),
            ["underwriter/amtrust/titlesearch/getloantypes"] = a => PartnerList("Amtrust", "LoanTypes"),
            ["underwriter/amtrust/titlesearch/gettransactiontypes"] = a => Keyed("Amtrust", "TransactionTypes", a.S("stateCode")),
            ["underwriter/amtrust/titlesearch/getpropertytypes"] = a => Keyed("Amtrust", "PropertyTypes", a.S("stateCode")),
            ["underwriter/amtrust/titlesearch/getproducts"] = a => Keyed("Amtrust", "Products", a.S("stateCode")),
            ["underwriter/amtrust/titlesearch/submitorder"] = a => TitleOrder(a, "Amtrust", "Title Search", a.S("NeedByDate"), a.S("Comments"), a.S("emailAddress")),
            ["underwriter/amtrust/titlesearch/adddocuments"] = a => new JObject { ["success"] = true, ["errorMessage"] = "" },

            // SearchConnect (Investors): issuing offices, products by office, orders
            ["client/titlesearch/investors/getissuingofficeslist"] = a => new JObject { ["success"] = true, ["errorDescription"] = "", ["officeList"] = PartnerList("Investors", "IssuingOffices") },
            ["client/titlesearch/investors/getlistofproducts"] = a => new JObject { ["success"] = true, ["hasErrors"] = false, ["errorDescription"] = "", ["lInvTitleGetproductsList"] = Keyed("Investors", "Products", a.S("issuingOfficeValue")) },
            ["client/titlesearch/investors/getinvestorssearch"] = a =>
            {
                var answer = TitleOrder(a, "SearchConnect", "Title Search", a.S("needByDate"), a.S("comments"), a.S("emailAddress"));
                return new JObject { ["success"] = answer["success"], ["errorDescription"] = answer["errorDescription"] };
            },
            ["client/titlesearch/investors/updateinvestorssearch"] = a =>
            {
                var rows = Store.Where("titlesearches", o => o.Num("id") == a.L("TitleSearchID") && o.Num("ClientID") == a.I("ClientID")).ToList();
                foreach (var o in rows) { o.Data["UserNote"] = a.S("comments"); Store.Save(o); }
                return new JObject { ["success"] = rows.Count > 0, ["errorDescription"] = rows.Count > 0 ? "" : "No such order." };
            },

            // WFG: sign-in with the stored WFG credentials, then FIPS code by ZIP, agencies by state, products by agency
            ["title/wfg/authenticateuserwithwfg"] = a =>
            {
                var c = TelteNex.CollabCredential(a.I("clientID"), a.S("emailAddress"), "WFGTitleSearch");
                return new JObject
                {
                    ["ResultCode"] = c == null ? "1" : "0", ["ResultMessage"] = c == null ? "No WFG credentials are stored for " + a.S("emailAddress") + "." : "",
                    ["AuthenticationToken"] = c == null ? "" : Guid.NewGuid().ToString("N"),
                    ["wfguserid"] = c == null ? "" : c.Data.Str("CollabUserName"), ["wfguserpassword"] = c == null ? "" : c.Data.Str("CollabPassword")
                };
            },
            ["title/wfg/getgeoinformation"] = a => Keyed("WFG", "FipsCodes", a.S("ZipCode")) as JValue ?? new JValue(""),
            ["title/wfg/getagencycodes"] = a => Keyed("WFG", "AgencyCodes", a.S("StateCode")),
            ["title/wfg/gettransactionandproducttypes"] = a => Keyed("WFG", "Products", a.S("AgencyID")),
            ["title/wfg/submitwfgorder"] = a =>
            {
                var answer = TitleOrder(a, "WFGTitleSearch", a.S("productType"), a.S("NeedByDate"), a.S("SpecificInst"), a.S("emailId"));
                return (bool)answer["success"] ? answer["orderId"] : "Error: " + answer["ErrorMessage"];
            },
            ["title/wfg/getwfgtitlesearchorderstatus"] = a =>
            {
                var order = Store.Where("titlesearches", o => o.Is("Partner", "WFGTitleSearch") && o.Is("OrderID", a.S("TransactionID"))).FirstOrDefault();
                var status = order == null ? "" : order.Data.Str("OrderStatus");
                var code = status == "Processed" ? "4" : status == "In Process" ? "2" : "1";
                return new JObject { ["WFGFileNumber"] = a.S("TransactionID"), ["StatusMessage"] = status, ["StatusCode"] = code };
            },
            ["title/wfg/getwfgtitlesearchorderdata"] = a =>
            {
                var order = Store.Where("titlesearches", o => o.Is("Partner", "WFGTitleSearch") && o.Is("OrderID", a.S("TransactionID"))).FirstOrDefault();
                var data = order == null ? "" : order.Data.Str("ResultData");
                return new JObject { ["isError"] = data == "", ["resultData"] = data == "" ? "WFG has sent no data for this order." : data };
            },
            ["title/wfg/updatewfgorderstatus"] = a => SetOrderStatus("titlesearches", a, "orderID", a.S("OrderStatus")),
        };
    }
}
