// Part of the plain stand-in for the product's back end: the dashboard's routes (009) and the reports
// and pages 010 opens from it, over the files, notifications and orders the suite stored.
//   ccData/GetDashBoardFiles, ccData/GetDashboardbyFileNumber   the client's saved files (files/, the TelteNex
//       side's), by status (O open, P closed, C canceled), order date within Days, operator, number
//   CCData/GetFilesByUnderwriter                   the client's files of an underwriter ordered since a date, with their
//       search words (names, short legal, lot) as the sync stored them
//   Notifications/SendMessage, GetAllNotifications, GetFileNotifications,
//   GetNotificationsForDateRangeAndTypeAndStatus, CCData/GetDashboardNotificationTypes
//       notifications/<NotificationID>.json; showNotification is the client's ShowNotification
//   TitleSearch/GetAllTitleSearchTWWestCor, ...ByFileNumber   the client's TitleWave, WestCor and Old Republic
//       title searches (titlesearches/<id>.json, tblTitleSearch) with their last bring-down
//   TitleSearch/WCSendBringdown, TitleSearch/OldRepublic/OrderBringDown, Title/TitleWave/JWT/SubmitBringdown,
//   Title/Bringdown/GetOrderBringdownHistory       bring-downs ordered: bringdowns/<id>.json
//   Title/Westcor/Bringdown/GetWestCorBringDownTypes   westcorbringdowntypes/<ID>.json (by hand: Westcor makes them)
//   Title/TitleWave/Bringdown/JWT/GetBringdownValidValues   for a TitleWave search ordered: its product as sent, the
//       bring-down types TitleWave offers (its BringdownTypes list, partnerlists, by hand)
//   Client/TitleSearch/Sytato/GetBringDownProducts, .../BringDown   for a Sytato search ordered: the update products
//       Sytato offers (its BringDownProducts list, by hand); an update ordered is a bring-down with a new order id
//   Client/GetOpenFilesReportByClient              the client's files ordered between two dates, with their property
//   BullsEye/GetBillingMonthDisplayByClient, GetBillingDataByClient, GetbillingReportByClientCurrentMonth
//       the product's invoicing, not kept here: success with empty lists
//   DocuSign/GetAccounts                           docusignaccounts/<id>.json (by hand: DocuSign makes them)
//   token/acquire, auth/tokens/<token>/consume     a token for a user who signs in (tokens/<token>.json);
//       consuming it leads to the plain /weblink/ page (Program)
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        private static JObject Listed(string listName, IEnumerable<JToken> items, string errorName = "ErrorMessage")
        {
            return new JObject { [listName] = new JArray(items), ["success"] = true, [errorName] = "" };
        }

        private static DateTime? DayOf(string text)
        {
            DateTime d;
            return DateTime.TryParseExact(text, "MM/dd/yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, out d)
                || DateTime.TryParse(text, CultureInfo.CurrentCulture, DateTimeStyles.None, out d)
                || DateTime.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.None, out d) ? d.Date : (DateTime?)null;
        }

        // ---- the dashboard's file list ----

        private static IEnumerable<JObject> ClientMasters(int clientId)
        {
            return TelteNex.ClientFiles(clientId).Select(f => TelteNex.FileMaster(f.Data));
        }

        /// <summary>A file's operators (closing officer, operator, title operator) hold the user picked (name or number).</summary>
        private static bool OfOperators(JObject m, string user, string operatorId)
        {
            if ((user == "" || user == "-- All --") && (operatorId == "" || operatorId == "-1")) return true;
            return new[] { "CLOSEOFCR", "OPERATOR", "TITLEOPER" }.Select(n => m.Str(n).Trim())
                .Any(v => v != "" && (v.Equals(user, StringComparison.OrdinalIgnoreCase) || v == operatorId));
        }

        private static bool OrderedWithin(JObject m, int days)
        {
            var made = TelteNex.StoredDate(m.Get("ORDMADEDAT"));
            return days <= 0 || made.HasValue && made.Value.Date >= DateTime.Today.AddDays(-days);
        }

        private static JToken DashboardFiles(Args a, string userArg, string numberArg)
        {
            var files = ClientMasters(a.I("ClientID")).Where(m => m.Is("FILESTATUS", a.S("fileStatus")) && OrderedWithin(m, a.I("Days"))
                && OfOperators(m, a.S(userArg), a.S("OperatorID")) && m.Str("FILENO").IndexOf(a.S(numberArg), StringComparison.OrdinalIgnoreCase) >= 0);
            return Listed("files", files.OrderBy(m => m.Str("FILENO")).Select(m => new JObject
            {
                ["fileNo"] = m.Str("FILENO"), ["TRACKNAME"] = m.Str("TRACKNAME"), ["CloseDate"] = m.Get("CLOSEDATE")
            }));
        }

        private static string FileAddress(JObject file)
        {
            var p = TelteNex.FileParts(file, "Property").FirstOrDefault();
            return p == null ? "" : string.Join(", ", new[] { p.Str("PROPSTREET"), p.Str("PROPCITY"), (p.Str("PROPSTATE") + " " + p.Str("PROPZIP")).Trim() }.Where(s => s.Trim() != ""));
        }

        // ---- notifications ----

        private static IEnumerable<JObject> NotificationsOf(int clientId)
        {
            return Store.Where("notifications", n => n.Num("ClientID") == clientId).Select(r => r.Data);
        }

        private static JToken NotificationList(int clientId, IEnumerable<JObject> list)
        {
            var client = TelteNex.ClientById(clientId);
            var answer = Listed("notifications", list, "errormessage");
            answer["showNotification"] = client != null && client.Get("ShowNotification") != null && (bool)client.Get("ShowNotification");
            return answer;
        }

        private static bool NotificationInRange(JObject n, Args a)
        {
            var made = TelteNex.StoredDate(n.Get("CreatedDatetime"));
            var from = DayOf(a.S("FromDate"));
            var to = DayOf(a.S("ToDate"));
            var status = a.S("status").Replace(" ", "");
            var file = TelteNex.File(n.Num("CCMasterID"));
            return made.HasValue && (!from.HasValue || made >= from) && (!to.HasValue || made < to.Value.AddDays(1))
                && (a.S("notificationType") == "" || n.Is("notificationType", a.S("notificationType")))
                && (status == "" || status == "All" || n.Str("Status").Replace(" ", "").Equals(status, StringComparison.OrdinalIgnoreCase))
                && (a.S("fileNo") == "" || file != null && TelteNex.FileMaster(file.Data).Str("FILENO").IndexOf(a.S("fileNo"), StringComparison.OrdinalIgnoreCase) >= 0);
        }

        // ---- title searches and their bring-downs ----

        private static readonly string[] BringDownPartners = { "TitleWave", "WestCor", "OldRepublicTitleSearch" };

        private static JObject BringDownOf(JObject search)
        {
            var file = TelteNex.File(search.Num("CCMasterID"));
            var m = file == null ? new JObject() : TelteNex.FileMaster(file.Data);
            var last = BringDownsOf(search.Str("OrderID")).Select(b => TelteNex.StoredDate(b.Get("CreatedDateTime"))).Max();
            return new JObject
            {
                ["ccMasterID"] = search.Num("CCMasterID"), ["fileNo"] = m.Str("FILENO"), ["CloseDate"] = m.Get("CLOSEDATE"),
                ["partnerName"] = search.Str("Partner"), ["orderID"] = search.Str("OrderID"), ["BringDownOrderDate"] = last,
                ["bringDownOrdered"] = last.HasValue, ["TrackingName"] = m.Str("TRACKNAME"), ["PropertyAddress"] = file == null ? "" : FileAddress(file.Data)
            };
        }

        private static IEnumerable<JObject> TitleSearchesOf(int clientId)
        {
            return Store.Where("titlesearches", t => t.Num("ClientID") == clientId && BringDownPartners.Any(p => t.Is("Partner", p))).Select(r => r.Data);
        }

        private static IEnumerable<JObject> BringDownsOf(string orderId)
        {
            return Store.Where("bringdowns", b => b.Is("OrderID", orderId)).Select(r => r.Data);
        }

        /// <summary>Files a bring-down ordered on a title search: the request as sent is its content.</summary>
        private static JToken OrderBringDown(Args a, string partner, string orderId)
        {
            var search = Store.Where("titlesearches", t => t.Is("OrderID", orderId)).FirstOrDefault();
            if (search == null) return Done(false, "No title search was ordered with order number " + orderId);
            Store.Add("bringdowns", "ID", new JObject
            {
                ["OrderID"] = orderId, ["Partner"] = partner, ["ClientID"] = search.Data.Num("ClientID"), ["CCMasterID"] = search.Data.Num("CCMasterID"),
                ["requestType"] = "BringDown", ["AcceptedByPartner"] = "No", ["CreatedDateTime"] = DateTime.Now,
                ["TitleSearchRequestcontent"] = ((JObject)a["$body"]).ToString(Newtonsoft.Json.Formatting.None)
            });
            return Done(true);
        }

        /// <summary>TitleWave's bring-down choices for one of its searches: the search's product as ordered (its id a number, the search's).</summary>
        private static JToken TitleWaveBringDownValues(Args a)
        {
            var search = Store.Where("titlesearches", t => t.Is("Partner", "TitleWave") && t.Is("OrderID", a.S("orderNumber")) && t.Num("ClientID") == a.I("ClientID")).FirstOrDefault();
            JObject request = null;
            try { request = search == null ? null : Store.Parse(search.Data.Str("Request")); } catch (Newtonsoft.Json.JsonException) { }
            var open = BringDownsOf(a.S("orderNumber")).Any(b => b.Is("AcceptedByPartner", "No"));
            var token = Token(a.I("ClientID"), a.S("emailID"), "TitleWave");
            var values = new JObject
            {
                ["IsSuccess"] = search != null, ["ErrorInfo"] = search == null ? "TitleWave has no order " + a.S("orderNumber") + " for this client." : "",
                ["CanRequestBringdown"] = search != null, ["CustomerReferenceNumber"] = request == null ? "" : request.Str("FileNo"), ["AlertEmail"] = search == null ? "" : search.Data.Str("Userid"),
                ["BuyerNames"] = new JArray(), ["BringdownTypes"] = PartnerList("TitleWave", "BringdownTypes"), ["jwtToken"] = token,
                ["BringdownProductInstances"] = request == null ? new JArray() : new JArray(new JObject
                {
                    ["ID"] = search.Key, ["Name"] = request.Str("ProductType"), ["CanRequestBringdown"] = true, ["ActiveBringdownExists"] = open
                })
            };
            return new JObject { ["success"] = true, ["ErrorMessage"] = "", ["resp"] = new JArray(values), ["jwtToken"] = token };
        }

        private static Row SytatoSearch(Args a, string orderMember)
        {
            return Store.Where("titlesearches", t => t.Is("Partner", "Sytato") && t.Is("OrderID", a.S(orderMember)) && t.Num("ClientID") == a.I("ClientID")).FirstOrDefault();
        }

        // ---- a token for the services page ----

        private static JToken ServicesToken(Args a)
        {
            var check = (JObject)SignIn(a.S("EmailID"), a.S("Password"));
            if ((int)check["Result"] != 0) return new JObject { ["Result"] = 1, ["Token"] = "", ["errors"] = 3, ["ErrorDescription"] = check["ErrorDescription"] };
            var token = Guid.NewGuid().ToString("N");
            Store.Put("tokens", token, new JObject { ["Token"] = token, ["ClientNo"] = a.S("ClientNo"), ["FileNo"] = a.S("FileNo"), ["EmailID"] = a.S("EmailID"), ["ViewPage"] = a.S("ViewPage"), ["Created"] = DateTime.Now });
            return new JObject { ["Result"] = 0, ["Token"] = token, ["errors"] = 4, ["ErrorDescription"] = "" };
        }

        /// <summary>Whether a token for the services page was given out and not yet used (it is used up here).</summary>
        public static bool ConsumeToken(string token)
        {
            var row = Store.Get("tokens", token);
            return row != null && Store.Delete(row);
        }

        private static readonly Dictionary<string, Func<Args, JToken>> DashboardRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.Ordinal)
        {
            ["ccdata/getdashboardfiles"] = a => DashboardFiles(a, "user", "$none"),
            ["ccdata/getdashboardbyfilenumber"] = a => DashboardFiles(a, "userName", "filenum"),
            ["ccdata/getfilesbyunderwriter"] = a =>
            {
                var since = DayOf(a.S("orderMadeDate"));
                // The file's search words, "~" between them: its buyers' and sellers' names, then each property's short legal and lot.
                return Listed("files", TelteNex.ClientFiles(a.I("ClientID")).Select(f => new { m = TelteNex.FileMaster(f.Data), f.Data })
                    .Where(x => (a.S("UWCode") == "" || x.m.Is("UWCODE", a.S("UWCode"))) && (!since.HasValue || TelteNex.StoredDate(x.m.Get("ORDMADEDAT")) >= since))
                    .Select(x => new JObject { ["fileNo"] = x.m.Str("FILENO"), ["FindString"] = string.Join("~", new[] { x.m.Str("BNAMES"), x.m.Str("SNAMES") }
                        .Concat(TelteNex.FileParts(x.Data, "Property").SelectMany(p => new[] { p.Str("SHORTLEGAL"), p.Str("LOTNO").Trim() == "" ? "" : "Lot " + p.Str("LOTNO") })).Select(w => w.Trim())) }));
            },

            ["notifications/sendmessage"] = a =>
            {
                var n = new JObject { ["ClientID"] = a.I("ClientID"), ["CCMasterID"] = a.L("ccMasterID"), ["Title"] = a.S("Title"), ["Message"] = a.S("Message"),
                    ["notificationType"] = a.S("notificationType"), ["CreatedDatetime"] = a.Has("CreatedDatetime") ? (JToken)a.S("CreatedDatetime") : DateTime.Now };
                Store.Add("notifications", "NotificationID", n);
                return Done(true);
            },
            ["notifications/getallnotifications"] = a => NotificationList(a.I("ClientID"), NotificationsOf(a.I("ClientID"))),
            ["notifications/getfilenotifications"] = a => NotificationList(a.I("ClientID"), NotificationsOf(a.I("ClientID")).Where(n => n.Num("CCMasterID") == a.L("ccMasterid"))),
            ["notifications/getnotificationsfordaterangeandtypeandstatus"] = a => NotificationList(a.I("ClientID"), NotificationsOf(a.I("ClientID")).Where(n => NotificationInRange(n, a))),
            ["ccdata/getdashboardnotificationtypes"] = a => new JArray(Store.All("notifications").Select(n => n.Data.Str("notificationType")).Where(t => t != "")
                .Distinct(StringComparer.OrdinalIgnoreCase).OrderBy(t => t)),

            ["titlesearch/getalltitlesearchtwwestcor"] = a => new JArray(TitleSearchesOf(a.I("ClientID")).Select(BringDownOf)),
            ["titlesearch/getalltitlesearchtwwestcorbyfilenumber"] = a =>
            {
                var file = TelteNex.File(a.I("ClientID"), a.S("fileNo"));
                var search = file == null ? null : TitleSearchesOf(a.I("ClientID")).LastOrDefault(t => t.Num("CCMasterID") == long.Parse(file.Key));
                return new JObject
                {
                    ["Message"] = search != null ? "" : file == null ? "File " + a.S("fileNo") + " is not in the back end." : "No TitleWave, WestCor or Old Republic title search was ordered for file " + a.S("fileNo") + ".",
                    ["bringDown"] = search == null ? null : BringDownOf(search)
                };
            },
            ["title/bringdown/getorderbringdownhistory"] = a => new JArray(BringDownsOf(a.S("orderNumber"))),
            ["titlesearch/wcsendbringdown"] = a => OrderBringDown(a, "WestCor", a.S("orderID")),
            ["titlesearch/oldrepublic/orderbringdown"] = a => OrderBringDown(a, "OldRepublicTitleSearch", a.S("OrderId")),
            ["title/titlewave/jwt/submitbringdown"] = a => OrderBringDown(a, "TitleWave", a.S("orderNumber")),
            ["title/titlewave/bringdown/jwt/getbringdownvalidvalues"] = TitleWaveBringDownValues,
            ["client/titlesearch/sytato/getbringdownproducts"] = a => SytatoSearch(a, "orderGuid") == null
                ? new JObject { ["success"] = false, ["ErrorMessage"] = "Sytato has no order " + a.S("orderGuid") + " for this client.", ["Products"] = new JArray() }
                : new JObject { ["success"] = true, ["ErrorMessage"] = "", ["Products"] = PartnerList("Sytato", "BringDownProducts") },
            ["client/titlesearch/sytato/bringdown"] = a =>
            {
                var search = SytatoSearch(a, "orderID");
                if (search == null) return new JObject { ["success"] = false, ["ErrorMessage"] = "Sytato has no order " + a.S("orderID") + " for this client.", ["orderID"] = "", ["orderStatus"] = "" };
                var update = Guid.NewGuid().ToString();
                Store.Add("bringdowns", "ID", new JObject
                {
                    ["OrderID"] = a.S("orderID"), ["Partner"] = "Sytato", ["SytatoOrderID"] = update, ["ClientID"] = a.I("ClientID"), ["CCMasterID"] = search.Data.Num("CCMasterID"),
                    ["requestType"] = "BringDown", ["AcceptedByPartner"] = "No", ["CreatedDateTime"] = DateTime.Now, ["TitleSearchRequestcontent"] = ((JObject)a["$body"]).ToString(Newtonsoft.Json.Formatting.None)
                });
                return new JObject { ["success"] = true, ["ErrorMessage"] = "", ["orderID"] = update, ["orderStatus"] = "Received" };
            },
            ["title/westcor/bringdown/getwestcorbringdowntypes"] = a => new JObject(Store.All("westcorbringdowntypes").Select(t => new JProperty(t.Data.Str("ID"), t.Data.Str("Name")))),

            ["client/getopenfilesreportbyclient"] = a =>
            {
                var from = TelteNex.StoredDate(a.S("fromDate"));
                var to = TelteNex.StoredDate(a.S("toDate"));
                return new JArray(TelteNex.ClientFiles(a.I("clientId")).Where(f =>
                {
                    var made = TelteNex.StoredDate(TelteNex.FileMaster(f.Data).Get("ORDMADEDAT"));
                    return made.HasValue && (!from.HasValue || made.Value.Date >= from.Value.Date) && (!to.HasValue || made.Value.Date <= to.Value.Date);
                }).Select(f => new JObject { ["ccmaster"] = TelteNex.FileMaster(f.Data), ["prop"] = TelteNex.FileParts(f.Data, "Property").FirstOrDefault() }));
            },
            ["bullseye/getbillingmonthdisplaybyclient"] = a => Listed("data", new JToken[0]),
            ["bullseye/getbillingdatabyclient"] = a => Listed("data", new JToken[0]),
            ["bullseye/getbillingreportbyclientcurrentmonth"] = a => Listed("billingDetail", new JToken[0]),

            ["docusign/getaccounts"] = a => Listed("accounts", Store.Where("docusignaccounts", d => d.Num("ClientID") == a.I("ClientID")).Select(r => r.Data)),

            ["token/acquire"] = ServicesToken,
        };
    }
}
