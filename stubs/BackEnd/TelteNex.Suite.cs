// Part of the plain stand-in for the product's back end: the TelteNex operations of the suite's own
// records that ccData's codes 18, 19, 22 and 29 call, and the file lookups the dashboard's routes share.
//   GetCriticalItemsByCCMasterIDwithOrderID          a file's critical items that came with a partner order
//                                                    (the CritItems stored for the file that carry an OrderID)
//   GetCriticalItemsReadyForUpdateByCCMasterIDAndClientID, UpdateCriticalItemReadyForUpdates,
//   UpdateCriticalItemWithRecvdDate                  a partner's "received" notices on those items:
//                                                    crititemupdates/<id>.json (tblCritItemsReadyForUpdate,
//                                                    put in the store by hand: a partner makes them)
//   InsertIntoTbl1099Files                           1099files/<id>.json (tbl1099File)
//   SaveRecordingOrderForACCMasterID                 erecordingorders/<id>.json (tblErecordingOrder)
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;
using welteTix.ccLink;

namespace BackEnd
{
    public static partial class TelteNex
    {
        /// <summary>The closing files the suite saved for a client.</summary>
        public static IEnumerable<Row> ClientFiles(int clientId) { return Files(clientId); }

        /// <summary>A stored file's CCMASTER record.</summary>
        public static JObject FileMaster(JObject file) { return Master(file); }

        /// <summary>A stored file's parts of one kind (Property, BSInfo ...) as a list.</summary>
        public static IEnumerable<JObject> FileParts(JObject file, string member)
        {
            var value = file.Get(member);
            return value is JArray ? value.Children().OfType<JObject>() : value is JObject ? new[] { (JObject)value } : new JObject[0];
        }

        /// <summary>A date as the store keeps it (ISO text) or as JavaScriptSerializer sends it (/Date(ms)/), or null.</summary>
        public static DateTime? StoredDate(JToken value)
        {
            DateTime d;
            long ms;
            var text = value == null || value.Type == JTokenType.Null ? "" : value.ToString();
            var ticks = System.Text.RegularExpressions.Regex.Match(text, @"^/Date\((-?\d+)");
            if (ticks.Success && long.TryParse(ticks.Groups[1].Value, out ms))
                return new DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc).AddMilliseconds(ms).ToLocalTime();
            return DateTime.TryParse(text, System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, out d) ? d : (DateTime?)null;
        }

        private static IEnumerable<Row> CritItemUpdates(Args a)
        {
            return Store.Where("crititemupdates", u => u.Num("ClientID") == a.I("ClientID") && (!a.Has("ccMasterID") || u.Num("CCMasterID") == a.L("ccMasterID")));
        }

        private static readonly Dictionary<string, Func<Args, object>> SuiteOperations = new Dictionary<string, Func<Args, object>>(StringComparer.Ordinal)
        {
            ["GetCriticalItemsByCCMasterIDwithOrderID"] = a =>
            {
                var file = File(a.L("CCMasterID"));
                if (file == null || Master(file.Data).Num("ClientID") != a.I("ClientID")) return null;
                return FileParts(file.Data, "CritItems").Where(c => c.Str("OrderID") != "").Select(c => (CRITITEM)Store.ToType(c, typeof(CRITITEM))).ToArray();
            },
            ["GetCriticalItemsReadyForUpdateByCCMasterIDAndClientID"] = a => Of<tblCritItemsReadyForUpdate>(CritItemUpdates(a).Where(u => u.Data.Get("Active") == null || (bool)u.Data.Get("Active"))),
            ["UpdateCriticalItemReadyForUpdates"] = a =>
            {
                var rows = CritItemUpdates(a).Where(u => u.Data.Num("CritItemsID") == a.L("critItemID") && u.Data.Is("OrderID", a.S("orderID"))).ToList();
                foreach (var u in rows) { u.Data["Active"] = a.B("status"); Store.Save(u); }
                return rows.Count > 0;
            },
            ["UpdateCriticalItemWithRecvdDate"] = a =>
            {
                var file = File(a.L("ccMasterID"));
                var item = file == null ? null : FileParts(file.Data, "CritItems").FirstOrDefault(c => c.Num("CritItemsID") == a.L("CritItemsID"));
                if (item == null || Master(file.Data).Num("ClientID") != a.I("ClientID")) return false;
                item.Set("RECVDDATE", a["RECVDDate"]);
                Store.Save(file);
                return true;
            },
            ["InsertIntoTbl1099Files"] = a =>
            {
                Store.Add("1099files", "id", new JObject { ["ClientID"] = a.I("ClientID"), ["Notes"] = a.S("notes"), ["CreatedBy"] = a.S("createdBy"), ["DocumentID"] = a.L("documentID"), ["CreateDateTime"] = DateTime.Now, ["Active"] = true });
                return true;
            },
            ["SaveRecordingOrderForACCMasterID"] = a =>
            {
                Store.Add("erecordingorders", "id", new JObject
                {
                    ["FileNo"] = a.S("FileNo"), ["ClientID"] = a.I("ClientID"), ["CCMasterID"] = a.L("ccMasterID"), ["OrderID"] = a.S("orderID"),
                    ["OrderStatus"] = a.S("status"), ["Userid"] = a.S("userEmail"), ["Documentname"] = a.S("docName"), ["Partner"] = a.S("partner"),
                    ["DocumentType"] = a.S("docType"), ["DocIdentifier"] = a.S("docIdentifier"), ["RecordableSequenceIdentifier"] = a.S("recordableDocSeqIdentifier"),
                    ["RejectionReason"] = a.S("rejectionReason"), ["launchURI"] = a.S("launchURI"), ["ERecordingRequestContent"] = a.S("eRecordingRequestContent"),
                    ["CreateDatetime"] = DateTime.Now
                });
                return true;
            },
        };
    }
}
