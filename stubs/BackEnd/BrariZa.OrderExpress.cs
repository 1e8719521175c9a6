// Part of the plain stand-in for the product's back end: 010's Order Express orders and buyer/seller
// information sheets. Both are made outside the suite (a customer's order, a buyer's sheet on the product's
// web site), so a person puts them in the store; the suite's answers move them along:
//   orderexpressorders/<TitlePlantRequestID>.json  tblTitlePlantRequest (UnderWriterClientID: the client that
//       works it; OrderStatus Created, In Progress, Completed, Rejected, Canceled or Marked For Cancelation;
//       inProcessSpecialStatus Update or CheckDown for those tabs) with RequestContent, the order (TitlePlantCreate)
//   client/orderexpress/get...OrderExpressOrdersByClientID (and the Sponsor... ones by agent: CreatedBy),
//   GetNumberOfPropertiesByOrderID, updateOrderExpressReadyForUpdates (accept), updateOrderExpressCancelWithReason
//   (reject, cancel), revertOrderFromRejectedToCreated, revertOrderToInProgress,
//   revertOrderFromCompletedToInProcessWithUser, TitlePlant/GetRequestContentByOrderNumber, TitlePlant/completeOrder,
//   client/doesClientHaveOrderExpressVisibleForSponsorsOnly (the client's OrderExpressVisibleForSponsorsOnly),
//   client/titleplant/get{checkdown,update,completed,canceled}ordersbydaterange (the report tab),
//   TitlePlant/GetRequestContentByTitlePlantRequestID (the order's Contents: its updates, tblTitlePlantRequestContent),
//   TitlePlant/AddNotesDocs (notes and document ids sent back on the order: its NotesDocs)
//   closingsoftware/<id>.json  tlkpClosingSoftware (by hand): client/orderexpress/getClosingSoftware,
//       TitlePlant/getTelteNexSoftwareByID (the name for a ClosingSoftwareValue)
//   buyersellersheets/<id>.json  tblBuyerSellerInformationSheet: Client/GetUnprocessedBuyerSellerInfoByClientID
//       lists those not Processed; Client/UpdateBuyerSellerInfoByID marks one Processed
//   TelteNexApi/GetFilesByPropertyAddress   the client's saved files whose property has that street
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        /// <summary>
        /// Routes that read and move Order Express orders kept in the orderexpressorders store,
        /// where rows are keyed by TitlePlantRequestID and found by OrderNumber through OeOrder.
        /// The list routes use OeOrders to filter by underwriter client id, status, and an optional
        /// special status or creating agent. OeOrders returns deep copies with RequestContent
        /// removed, so the stored rows are left as they are. The date-range report routes first
        /// copy underwriterclientid into clientid with OeClient, which changes the caller's Args.
        /// They then keep orders whose stored date falls from fromDate through the end of toDate;
        /// either bound may be absent, and a toDate of 3/5 keeps dates before 3/6. Every status
        /// change goes through MoveOeOrder, which sets OrderStatus, records actedByUser when it is
        /// sent, applies the route's extra change and saves the row; it answers false for an
        /// unknown order number. The property count answers only "0" or "1", depending on whether
        /// RequestContent holds a non-null propertyAddress.
        /// </summary>
        private static IEnumerable<JObject> OeOrders(Args a, string status, string special = null, bool sponsor = false)
        {
            return Store.Where("orderexpressorders", o => o.Num("UnderWriterClientID") == a.I("clientid") && o.Is("OrderStatus", status)
                    && (special == null || o.Is("inProcessSpecialStatus", special)) && (!sponsor || o.Is("CreatedBy", a.S("agentEmailAddress"))))
                .Select(r => { var o = (JObject)r.Data.DeepClone(); o.Remove("RequestContent"); return o; });
        }

        private static Args OeClient(Args a) { a["clientid"] = a["underwriterclientid"]; return a; }

        /// <summary>Orders whose date (the member named) falls within fromDate and toDate (the caller's culture's text).</summary>
        private static IEnumerable<JObject> OeBetween(Args a, IEnumerable<JObject> orders, string member)
        {
            DateTime from, to;
            var hasFrom = DateTime.TryParse(a.S("fromDate"), out from);
            var hasTo = DateTime.TryParse(a.S("toDate"), out to);
            return orders.Where(o => { var d = TelteNex.StoredDate(o.Get(member)); return d.HasValue && (!hasFrom || d >= from.Date) && (!hasTo || d < to.Date.AddDays(1)); });
        }

        private static Row OeOrder(string orderNumber) { return Store.Where("orderexpressorders", o => o.Is("OrderNumber", orderNumber)).FirstOrDefault(); }

        private static JToken MoveOeOrder(Args a, string status, Action<JObject> change = null)
        {
            var row = OeOrder(a.S("orderNumber"));
            if (row == null) return false;
            row.Data["OrderStatus"] = status;
            if (a.Has("actedByUser")) row.Data["OrderAcceptedOrRejectedBy"] = a.S("actedByUser");
            if (change != null) change(row.Data);
            Store.Save(row);
            return true;
        }

        private static readonly Dictionary<string, Func<Args, JToken>> OrderExpressRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.Ordinal)
        {
            ["client/orderexpress/getunworkedorderexpressordersbyclientid"] = a => new JArray(OeOrders(a, "Created")),
            ["client/orderexpress/getsponsorunworkedorderexpressordersbyagentemailaddress"] = a => new JArray(OeOrders(a, "Created", null, true)),
            ["client/orderexpress/getacceptedorderexpressordersbyclientid"] = a => new JArray(OeOrders(a, "In Progress")),
            ["client/orderexpress/getsponsoracceptedorderexpressordersbyagentemailaddress"] = a => new JArray(OeOrders(a, "In Progress", null, true)),
            ["client/orderexpress/getinprogressorderexpressordersupdatestatusbyclientid"] = a => new JArray(OeOrders(a, "In Progress", "Update")),
            ["client/orderexpress/getinprogressorderexpresscheckdownstatusordersbyclientid"] = a => new JArray(OeOrders(a, "In Progress", "CheckDown")),
            ["client/orderexpress/getcompletedorderexpressordersbyclientid"] = a => new JArray(OeOrders(a, "Completed")),
            ["client/orderexpress/getsponsorcompletedorderexpressordersbyagentemailaddress"] = a => new JArray(OeOrders(a, "Completed", null, true)),
            ["client/orderexpress/getrejectedorderexpressordersbyclientid"] = a => new JArray(OeOrders(a, "Rejected")),
            ["client/orderexpress/getsponsorrejectedorderexpressordersbyagentemailaddress"] = a => new JArray(OeOrders(a, "Rejected", null, true)),
            ["client/orderexpress/getcanceledorderexpressordersbyclientid"] = a => new JArray(OeOrders(a, "Canceled")),
            ["client/orderexpress/getmarkedforcancelationorderexpressordersbyclientid"] = a => new JArray(OeOrders(a, "Marked For Cancelation")),
            ["client/orderexpress/getnumberofpropertiesbyorderid"] = a =>
            {
                var row = OeOrder(a.S("orderNumber"));
                var content = row == null ? null : row.Data.Get("RequestContent") as JObject;
                return (content == null || content.Get("propertyAddress") == null || content.Get("propertyAddress").Type == JTokenType.Null ? 0 : 1).ToString();
            },
            ["client/orderexpress/updateorderexpressreadyforupdates"] = a => MoveOeOrder(a, a.S("orderStatus"), o => o["AgentFileNum"] = a.S("acceptedFileNo")),
            ["client/orderexpress/updateorderexpresscancelwithreason"] = a => MoveOeOrder(a, a.S("orderStatus"), o =>
            {
                o["CancelReason"] = a.S("cancelReason");
                if (a.S("orderStatus") == "Rejected") o["AcceptRejectReason"] = a.S("cancelReason");
            }),
            ["client/orderexpress/revertorderfromrejectedtocreated"] = a => MoveOeOrder(a, "Created"),
            ["client/orderexpress/revertordertoinprogress"] = a => MoveOeOrder(a, "In Progress"),
            ["client/orderexpress/revertorderfromcompletedtoinprocesswithuser"] = a => MoveOeOrder(a, "In Progress", o => o["CompletedDateTime"] = null),
            ["titleplant/getrequestcontentbyordernumber"] = a =>
            {
                var row = OeOrder(a.S("orderNumber"));
                var content = row == null ? null : row.Data.Get("RequestContent");
                return content == null ? JValue.CreateNull() : (JToken)content.ToString(Newtonsoft.Json.Formatting.None);
            },
            ["titleplant/completeorder"] = a =>
            {
                var moved = (bool)MoveOeOrder(a, "Completed", o => { o["CompletedDateTime"] = DateTime.Now; o["AgentFileNum"] = a.S("AgentFileNumber"); o["CompletedBy"] = a.S("emailID"); });
                return new JObject { ["success"] = moved, ["errormessage"] = moved ? "" : "No such order" };
            },
            ["client/titleplant/getcheckdownordersbydaterange"] = a => new JArray(OeBetween(a, OeOrders(OeClient(a), "In Progress", "CheckDown"), "CreatedDateTime")),
            ["client/titleplant/getupdateordersbydaterange"] = a => new JArray(OeBetween(a, OeOrders(OeClient(a), "In Progress", "Update"), "CreatedDateTime")),
            ["client/titleplant/getcompletedordersbydaterange"] = a => new JArray(OeBetween(a, OeOrders(OeClient(a), "Completed"), "CompletedDateTime")),
            ["client/titleplant/getcanceledordersbydaterange"] = a => new JArray(OeBetween(a, OeOrders(OeClient(a), "Canceled"), "CreatedDateTime")),
            ["titleplant/getrequestcontentbytitleplantrequestid"] = a => { var row = Store.Get("orderexpressorders", a.S("titlePlantRequestID")); return row == null ? new JArray() : row.Data.Get("Contents") ?? new JArray(); },
            ["titleplant/addnotesdocs"] = a =>
            {
                var row = Store.Get("orderexpressorders", a.S("TitlePlantRequestID"));
                if (row == null) return new JObject { ["success"] = false, ["errormessage"] = "No such order" };
                var sent = (JObject)((JObject)a["$body"]).DeepClone();
                sent["CreatedDateTime"] = DateTime.Now;
                row.Data["NotesDocs"] = new JArray((row.Data.Get("NotesDocs") as JArray ?? new JArray()).Concat(new[] { sent }));
                Store.Save(row);
                return new JObject { ["success"] = true, ["errormessage"] = "" };
            },
            ["client/orderexpress/getclosingsoftware"] = a => Rows(Store.All("closingsoftware")),
            ["titleplant/getteltenexsoftwarebyid"] = a => { var s = Store.Where("closingsoftware", c => c.Num("ClosingSoftwareValue") == a.L("SoftwareID")).FirstOrDefault(); return s == null ? JValue.CreateNull() : (JToken)s.Data.Str("ClosingSoftwareName"); },
            ["client/doesclienthaveorderexpressvisibleforsponsorsonly"] = a =>
            {
                var c = TelteNex.ClientById(a.I("clientID"));
                return c != null && c.Get("OrderExpressVisibleForSponsorsOnly") != null && (bool)c.Get("OrderExpressVisibleForSponsorsOnly");
            },

            ["client/getunprocessedbuyersellerinfobyclientid"] = a => Rows(Store.Where("buyersellersheets", s => s.Num("ClientID") == a.I("ClientID")
                && !(s.Get("Processed") != null && (bool)s.Get("Processed")))),
            ["client/updatebuyersellerinfobyid"] = a =>
            {
                var row = Store.Get("buyersellersheets", a.S("id"));
                if (row == null || row.Data.Num("ClientID") != a.I("ClientID")) return false;
                row.Data["Processed"] = true;
                Store.Save(row);
                return true;
            },
            ["teltenexapi/getfilesbypropertyaddress"] = a => Listed("files", TelteNex.ClientFiles(a.I("ClientID"))
                .Where(f => TelteNex.FileParts(f.Data, "Property").Any(p => p.Str("PROPSTREET").Trim() != "" && p.Is("PROPSTREET", a.S("PropStreet"))))
                .Select(f => new JObject
                {
                    ["ccMasterID"] = long.Parse(f.Key), ["fileNo"] = TelteNex.FileMaster(f.Data).Str("FILENO"),
                    ["trackingName"] = TelteNex.FileMaster(f.Data).Str("TRACKNAME"), ["buyersellers"] = new JArray()
                })),
        };
    }
}
