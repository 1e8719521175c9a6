// Part of the plain stand-in for the product's back end: more routes the suite called that were left unserved
// where the caller reads the answer.
//   client/retsly/getRetslySpeedOrderPropertyValuesByAddress   013's property screen (an address picked, "..., USA"):
//       the property data source can't be had; the answer is the address sent (street, city, state and ZIP of
//       "street, city, ST zip"), with what a file of the client already holds for that street (files/, its
//       Property: county, parcel, lot, block, subdivision, legal, tax year, assessments); no ZIP found answers an
//       empty ZIP, which the screen tells as no data
//   User/documents/GetDocumentBytes   013's cloud documents (Speed Text's attachment): the document's bytes, base64,
//       read from the cloud storage GetAzureAccountInfo names (container/ClientID/CCMasterId/DocumentName)
//   TitleSearch/FirstNational/getTradingpartnerList, TitleSearch/FirstNational/submitFirstNationalTitleSearch   the
//       gateway's title search form, as for Old Republic: the partner's list (partnerlists), the order filed (titlesearches)
//   EPR/sendemailwithattachments   AddDocumentsEPR: the documents' names kept on the file's order (liensearches, its
//       OrderID), true where that order is the client's
//   TitlePlant/GetCompletedOrderDocumentsForXchangeOrder   the Xchange order's documents: those a person put on the
//       order (titlesearches, OrderID = orderNumber, Documents: [{ DocumentName, extn, ... }])
//   TelteNexApi/JALROVIOGetOrderUpdates, TelteNexApi/JALROVIOUpdateLoanInfo   JALROVIO's updates form: the updates filed
//       under the parent order (ParentOrderID); the loan info sent is kept on the file's newest JALROVIO order
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text.RegularExpressions;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        /// <summary>A RetslyInfo: the address sent, with what a file of the client holds for that street.</summary>
        private static JToken PropertyValues(Args a)
        {
            var parts = a.S("FullAddress").Split(',').Select(p => p.Trim()).ToList();
            var last = parts.Count > 1 ? parts[parts.Count - 1] : "";
            var zip = Regex.Match(last, @"\b\d{5}\b").Value;
            var state = Regex.Match(last, @"^[A-Za-z]{2}\b").Value.ToUpperInvariant();
            var street = parts[0];
            var client = TelteNex.ClientByNo(a.S("clientNo"));
            var p = client == null ? null : TelteNex.ClientFiles((int)client.Num("ClientId")).SelectMany(f => TelteNex.FileParts(f.Data, "Property"))
                .LastOrDefault(x => street != "" && string.Equals(x.Str("PROPSTREET").Trim(), street, StringComparison.OrdinalIgnoreCase) && (zip == "" || x.Str("PROPZIP").StartsWith(zip)));
            var answer = new JObject
            {
                ["propstreet"] = street, ["propcity"] = parts.Count > 2 ? parts[parts.Count - 2] : "", ["propstate"] = state, ["propzip"] = zip
            };
            if (p == null) return answer;
            foreach (var m in new Dictionary<string, string>
            {
                ["propstreet"] = "PROPSTREET", ["propcity"] = "PROPCITY", ["propstate"] = "PROPSTATE", ["propzip"] = "PROPZIP", ["propcounty"] = "PROPCOUNTY",
                ["parcelID"] = "PARCELID", ["township"] = "PROPTWNSHP", ["subLot"] = "LOTNO", ["subBlock"] = "BLOCKNO", ["subName"] = "SUBDCONDO",
                ["subUnit"] = "UNITNO", ["subWeek"] = "WEEKNO", ["subBook"] = "BOOKNO", ["subPage"] = "PAGENO", ["subSection"] = "SECTION",
                ["subShortFormLegal"] = "SHORTLEGAL", ["taxYear"] = "PROPTAXYR", ["taxbase"] = "CTYTAXBASE", ["taxTaxes"] = "ASESTAXES",
                ["asLand"] = "ASESLAND", ["asImprovements"] = "ASESIMPROV", ["asOther"] = "ASESOTHER", ["asTotal"] = "ASESTOTAL", ["asInformation"] = "ASESINFO"
            })
                if (p.Str(m.Value).Trim() != "") answer[m.Key] = p.Str(m.Value).Trim();
            return answer;
        }

        private static readonly Dictionary<string, Func<Args, JToken>> PropertyAndOrderRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.Ordinal)
        {
            ["client/retsly/getretslyspeedorderpropertyvaluesbyaddress"] = PropertyValues,

            ["titlesearch/firstnational/gettradingpartnerlist"] = a => TradingPartners("FirstNationalTitleSearch"),
            ["titlesearch/firstnational/submitfirstnationaltitlesearch"] = a =>
                ProviderOrder(TitleSearchOrder(a, "FirstNationalTitleSearch", a.S("tradingpartner"), a.S("needByDate"), a.S("Notes"), a.S("telteNexEmailID")), "Error"),

            ["epr/sendemailwithattachments"] = a =>
            {
                var order = Store.Where("liensearches", o => o.Is("OrderID", a.S("orderID")) && o.Num("ClientID") == a.I("ClientID") && o.Num("CCMasterID") == a.L("CCMasterID")).LastOrDefault();
                if (order == null) return false;
                var sent = order.Data.Get("DocumentsSent") as JArray ?? new JArray();
                foreach (var d in (a["attachments"] as JArray ?? new JArray()).OfType<JObject>()) sent.Add(d.Str("DocumentName"));
                order.Data["DocumentsSent"] = sent;
                Store.Save(order);
                return true;
            },

            ["titleplant/getcompletedorderdocumentsforxchangeorder"] = a => new JObject
            {
                ["documents"] = new JArray(Store.Where("titlesearches", o => o.Is("OrderID", a.S("orderNumber")) && o.Num("ClientID") == ClientOf(a)).SelectMany(o => (o.Data.Get("Documents") as JArray ?? new JArray())))
            },

            ["teltenexapi/jalroviogetorderupdates"] = a => new JObject
            {
                ["success"] = true, ["ErrorMessage"] = "",
                ["titleSearches"] = Rows(Store.Where("titlesearches", o => o.Is("ParentOrderID", a.S("ParentOrderId")) && !o.Is("OrderID", a.S("ParentOrderId")) && o.Num("ClientID") == ClientOf(a)))
            },
            ["teltenexapi/jalrovioupdateloaninfo"] = a =>
            {
                var clientId = ClientOf(a);
                var order = TelteNex.Orders("titlesearches", clientId, FileOf(a, clientId)).LastOrDefault(o => o.Data.Is("Partner", "JALROVIO"));
                if (order == null) return new JObject { ["success"] = false, ["ErrorMessage"] = "The file " + a.S("fileNo") + " has no JALROVIO order." };
                order.Data["LoanInfo"] = Body(a);
                Store.Save(order);
                return new JObject { ["success"] = true, ["ErrorMessage"] = "", ["orderNumber"] = order.Data.Str("OrderNumber"), ["orderStatus"] = order.Data.Str("OrderStatus") };
            },

            ["user/documents/getdocumentbytes"] = a =>
            {
                var client = TelteNex.ClientByNo(a.S("ClientNo"));
                var doc = client == null ? null : TelteNex.Document(a.L("documentID"), (int)client.Num("ClientId"));
                if (doc == null) return "";
                var blob = DocumentBlob(doc.Data.Num("ClientID"), doc.Data.Num("CCMasterId"), doc.Data.Str("DocumentName"));
                if (!blob.Exists()) return "";
                blob.FetchAttributes();
                var content = new byte[blob.Properties.Length];
                blob.DownloadToByteArray(content, 0);
                return Convert.ToBase64String(content);
            },
        };
    }
}
