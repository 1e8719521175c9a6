// Part of the plain stand-in for the product's back end: routes the suite called that were left unserved
// where the caller reads the answer.
//   Reports/PremiumReport, Reports/RealtorPremiumReport   009's Escrow Officer Report and Customer Value Tracker:
//       the client's files (files/, as the sync saved them) closed between fromDate and toDate, not canceled,
//       one row each: the closing officer (CCMASTER.CLOSEOFCR) or the customer (CUSTCODE, CUSTNAME, CUSTEMAIL,
//       CUSTPHONE1), the premium and remittance of its owner's and lender's policies (TIOWNER, TILENDER),
//       the buyer's and seller's settlement fee (charge line 1101) and the courier charges (lines described
//       as UPS or courier)
//   ccData/UpdateMessageTemplateSortOrder   013's message templates in the order sent (SortOrder = position),
//       answered as the client's templates of the type, in that order
//   CCData/GetRequestResponses, CCData/UpdateTitlePartnerResponseActive   010's request/response viewer: the
//       file's orders with that order id as the suite sent them (titlesearches, liensearches, surveys,
//       titlecuratives, cplorders, safeescrowtransactions) and the partner's responses to it
//       (titlepartnerresponses, put in the store by hand), whose Active the viewer sets
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        /// <summary>A premium report's rows: the client's files closed in the dates asked, not canceled.</summary>
        private static JToken PremiumRows(Args a, bool customer)
        {
            var from = TelteNex.StoredDate(a.S("fromDate"));
            var to = TelteNex.StoredDate(a.S("toDate"));
            var rows = new JArray();
            foreach (var f in TelteNex.ClientFiles(a.I("ClientID")))
            {
                var m = TelteNex.FileMaster(f.Data);
                var closed = TelteNex.StoredDate(m.Get("CLOSEDATE"));
                if (!closed.HasValue || m.Is("FILESTATUS", "C") || from.HasValue && closed.Value.Date < from.Value.Date || to.HasValue && closed.Value.Date > to.Value.Date) continue;
                var policies = TelteNex.FileParts(f.Data, "TiOwner").Concat(TelteNex.FileParts(f.Data, "TiLender")).ToList();
                var charges = TelteNex.FileParts(f.Data, "SetlChrg").ToList();
                var fee = charges.Where(c => c.Num("SITMNO") == 1101).ToList();
                var courier = charges.Where(c => System.Text.RegularExpressions.Regex.IsMatch(c.Str("SITMDESC"), @"\b(UPS|courier)\b", System.Text.RegularExpressions.RegexOptions.IgnoreCase));
                var row = new JObject
                {
                    ["ID"] = rows.Count + 1, ["ccMasterID"] = long.Parse(f.Key), ["fileNo"] = m.Str("FILENO"),
                    ["Premium"] = policies.Sum(p => Amount(p, "PREMIUM")), ["Remit"] = policies.Sum(p => Amount(p, "REMITTANCE")),
                    ["SetlFeeBuyer"] = fee.Sum(c => Amount(c, "SITMBUYER")), ["SetlFeeSeller"] = fee.Sum(c => Amount(c, "SITMSELLER")),
                    ["UPSFee"] = courier.Sum(c => Amount(c, "SITMBUYER") + Amount(c, "SITMSELLER"))
                };
                if (customer)
                {
                    row["CustCode"] = m.Str("CUSTCODE"); row["CustName"] = m.Str("CUSTNAME"); row["custEmail"] = m.Str("CUSTEMAIL"); row["CustPhone"] = m.Str("CUSTPHONE1");
                }
                else row["CloseOffcr"] = m.Str("CLOSEOFCR");
                rows.Add(row);
            }
            return rows;
        }

        private static readonly string[] OrderKinds = { "titlesearches", "liensearches", "surveys", "titlecuratives", "cplorders", "safeescrowtransactions" };

        /// <summary>The viewer's lists: the file's orders with the order id (as sent) and the partner's responses to it.</summary>
        private static JToken RequestsResponses(Args a)
        {
            var clientId = a.I("ClientID");
            var ccMasterId = a.L("ccMasterID");
            var orderId = a.S("orderID");
            var requests = OrderKinds.SelectMany(kind => TelteNex.Orders(kind, clientId, ccMasterId))
                .Where(o => new[] { "OrderID", "Id", "SafeEscrowID" }.Any(n => o.Data.Get(n) != null && o.Data.Is(n, orderId)))
                .Select(o => new JObject
                {
                    ["TitlePartnerResponseID"] = long.Parse(o.Key), ["Active"] = true, ["type"] = "Request",
                    ["rdate"] = new[] { "CreateDatetime", "CreatedDateTime", "CreatedDate" }.Select(n => o.Data.Get(n)).FirstOrDefault(d => d != null),
                    ["data"] = o.Data.Get("Request") == null ? o.Data.ToString() : o.Data.Get("Request").Type == JTokenType.String ? o.Data.Str("Request") : o.Data.Get("Request").ToString()
                }).ToList();
            var responses = Store.Where("titlepartnerresponses", r => r.Is("OrderId", orderId)).Where(r => TelteNex.ResponseOfFile(r, ccMasterId, clientId))
                .Select(r => new JObject
                {
                    ["TitlePartnerResponseID"] = long.Parse(r.Key), ["Active"] = !r.Data.Is("Active", false), ["type"] = r.Data.Str("Partner"),
                    ["rdate"] = r.Data.Get("CreatedDateTime"), ["data"] = r.Data.Str("TitleAgentXML")
                }).ToList();
            // A date not given is left out (the viewer's date is not nullable).
            foreach (var x in requests.Concat(responses)) if (x["rdate"] == null || x["rdate"].Type == JTokenType.Null) x.Remove("rdate");
            return new JObject { ["success"] = true, ["ErrorMessage"] = "", ["requests"] = new JArray(requests), ["responses"] = new JArray(responses) };
        }

        private static readonly Dictionary<string, Func<Args, JToken>> UnservedRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.Ordinal)
        {
            ["reports/premiumreport"] = a => PremiumRows(a, false),
            ["reports/realtorpremiumreport"] = a => PremiumRows(a, true),

            ["ccdata/updatemessagetemplatesortorder"] = a =>
            {
                var sent = (a["templates"] as JArray ?? new JArray()).OfType<JObject>().ToList();
                for (var i = 0; i < sent.Count; i++)
                {
                    var row = Store.Get("messagetemplates", sent[i].Str("MessageTemplateID"));
                    if (row == null || row.Data.Num("ClientID") != a.I("ClientID")) continue;
                    row.Data["SortOrder"] = i;
                    Store.Save(row);
                }
                a["emailID"] = a.S("emailAddress");
                return Routes["ccdata/getmessagetemplatesbyclientid"](a);
            },

            ["ccdata/getrequestresponses"] = RequestsResponses,
            ["ccdata/updatetitlepartnerresponseactive"] = a =>
            {
                foreach (var p in (a["updates"] as JObject ?? new JObject()).Properties())
                {
                    var r = Store.Get("titlepartnerresponses", p.Name);
                    if (r == null || !TelteNex.ResponseOfFile(r, a.L("ccMasterID"), a.I("ClientID"))) continue;
                    r.Data.Set("Active", (bool)p.Value);
                    Store.Save(r);
                }
                return RequestsResponses(a);
            },
        };
    }

    public static partial class TelteNex
    {
        /// <summary>Whether a partner's response is to a file's order: its CCMasterId and ClientId, else its order's (titlesearches).</summary>
        public static bool ResponseOfFile(Row response, long ccMasterId, int clientId)
        {
            var r = response.Data;
            var order = r.Num("CCMasterId") != 0 ? r : Store.Where("titlesearches", o => o.Is("OrderID", r.Str("OrderId"))).Select(o => o.Data).FirstOrDefault();
            return order != null && order.Num("CCMasterId") == ccMasterId && order.Num(r.Num("CCMasterId") != 0 ? "ClientId" : "ClientID") == clientId;
        }
    }
}
