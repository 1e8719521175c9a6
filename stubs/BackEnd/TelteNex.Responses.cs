// Part of the plain stand-in for the product's back end: the title partners' responses, which the
// title search forms turn into their accept-differences forms (Refresh). A response is what only the
// partner makes, so a person puts it in the store, one per response:
//   titlepartnerresponses/<id>.json  tblTitlePartnerResponse: Partner (CATIC, Sytato, TitleWave, WestCor,
//       Investors ...), OrderId (the order's OrderID as the search form lists it), TitleAgentXML (the
//       partner's reply as its differences form reads it); the file is the order's (titlesearches) unless
//       CCMasterId and ClientId are given.
// GetTitlePartnerResponseByCCMasterID answers the file's responses not yet accepted; an accept
// (SetTblTitlePartnerResponseStatus, ...ForThatResponse) sets the response's Active. Westcor's refresh request
// (TitleSearch/WCGetSearchDetails) asks the partner for what it sent: here, the responses in the store.
// The documents of a title order, which the search forms list after a refresh
// (TelteNexApi/getTitleSearchDocumentsByTitleOrderID), are the partner's own: none come back.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;
using welteTix.ccLink;

namespace BackEnd
{
    public static partial class TelteNex
    {
        /// <summary>The responses of a file (with their file's keys filled in from the order where not given).</summary>
        private static IEnumerable<Row> ResponseRows(long ccMasterId, int clientId)
        {
            foreach (var r in Store.All("titlepartnerresponses"))
            {
                if (r.Data.Get("CCMasterId") == null || r.Data.Num("CCMasterId") == 0)
                {
                    var order = Store.Where("titlesearches", o => o.Is("OrderID", r.Data.Str("OrderId"))).FirstOrDefault();
                    if (order == null) continue;
                    r.Data.Set("CCMasterId", order.Data.Num("CCMasterID"));
                    r.Data.Set("ClientId", order.Data.Num("ClientID"));
                }
                if (r.Data.Num("CCMasterId") == ccMasterId && r.Data.Num("ClientId") == clientId) yield return r;
            }
        }

        private static tblTitlePartnerResponse[] ActiveResponses(IEnumerable<Row> rows)
        {
            return rows.Where(r => !r.Data.Is("Active", false)).Select(r =>
            {
                var data = (JObject)r.Data.DeepClone();
                data.Set("id", long.Parse(r.Key));
                data.Set("Active", true);
                return (tblTitlePartnerResponse)Store.ToType(data, typeof(tblTitlePartnerResponse));
            }).ToArray();
        }

        /// <summary>Sets Active of the file's responses to the order (the one response given, where given); true when one was found.</summary>
        private static bool SetResponseStatus(Args a, long responseId)
        {
            var rows = ResponseRows(a.L("ccmasterid"), a.I("clientid")).Where(r => responseId == 0 ? r.Data.Is("OrderId", a.S("orderID")) : r.Key == responseId.ToString()).ToList();
            foreach (var r in rows) { r.Data.Set("Active", a.B("status")); Store.Save(r); }
            return rows.Count > 0;
        }

        private static readonly Dictionary<string, Func<Args, object>> ResponseOperations = new Dictionary<string, Func<Args, object>>(StringComparer.Ordinal)
        {
            ["GetTitlePartnerResponseByCCMasterID"] = a => ActiveResponses(ResponseRows(a.L("ccMasterID"), a.I("ClientID"))),
            ["SetTblTitlePartnerResponseStatus"] = a => SetResponseStatus(a, 0),
            ["SetTblTitlePartnerResponseStatusForThatResponse"] = a => SetResponseStatus(a, a.L("responseId")),
        };
    }

    public static partial class BrariZa
    {
        private static readonly Dictionary<string, Func<Args, JToken>> ResponseRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.Ordinal)
        {
            ["titlesearch/wcgetsearchdetails"] = a => new JObject { ["success"] = true, ["errormessage"] = "" },
        };
    }
}
