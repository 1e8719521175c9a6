// Part of the plain stand-in for the product's back end: JALROVIO's title search routes (the
// gateway's JalsaLorTitleSearch form; its firms and offices are those of BrariZa.CplJackets.Jalrovio.cs).
// JALROVIO's transaction types, products, disclaimers, update types, counties and back titles are its
// lists a person puts in the store (partnerlists, README); a user without JALROVIO credentials stored
// is refused. A search ordered is filed (titlesearches) as its own parent order with an order number
// and the status "Ordered", listed by GetTitleSearchDocumentsByPartner; a person may edit its
// OrderStatus to stand for JALROVIO's progress.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        /// <summary>A list that is a whole answer, with the members the form reads as dictionaries or lists made empty where missing.</summary>
        private static JObject AnsweredWith(JToken stored, string[] objects, string[] arrays)
        {
            var answer = Answered(stored.DeepClone());
            foreach (var name in objects) if (!(answer[name] is JObject)) answer[name] = new JObject();
            foreach (var name in arrays) if (!(answer[name] is JArray)) answer[name] = new JArray();
            return answer;
        }

        private static readonly Dictionary<string, Func<Args, JToken>> JalrovioTitleRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["jalrovio/title/gettransactionbussegments"] = a =>
                AnsweredWith(Keyed("JALROVIO", "TransactionBusSegments", a.S("propertyState")), new[] { "transactionType", "businessSegment" }, new string[0]),
            ["teltenexapi/getjalrovioproductproptypes"] = a =>
                AnsweredWith(Keyed("JALROVIO", "ProductPropTypes", a.S("propertyState")), new[] { "propTypes" }, new[] { "productTypes" }),
            ["teltenexapi/jalroviogetdisclaimer"] = a =>
            {
                var disclaimer = Keyed("JALROVIO", "Disclaimers", a.S("productIDCode")) as JObject ?? new JObject();
                return new JObject
                {
                    ["success"] = true, ["ErrorMessage"] = "", ["disclaimer"] = disclaimer.Str("disclaimer"),
                    ["disclaimerCheckbox"] = disclaimer.Is("disclaimerCheckbox", true), ["disclaimercheckboxText"] = disclaimer.Str("disclaimercheckboxText")
                };
            },
            ["teltenexapi/jalroviorequestsearch"] = a =>
            {
                if (TelteNex.CollabCredential(ClientOf(a), a.S("emailID"), "JALROVIO") == null)
                    return new JObject { ["success"] = false, ["ErrorMessage"] = "No JALROVIO credentials are stored for " + a.S("emailID") + "." };
                var order = PlaceOrder("titlesearches", a, "JALROVIO", "Ordered", new JObject
                {
                    ["RequestType"] = a.S("productDescr"), ["DocumentType"] = a.S("productDescr"), ["NeedByDate"] = a.S("dueDate"), ["UserNote"] = a.S("Notes"), ["Userid"] = a.S("emailID")
                });
                if (order == null) return new JObject { ["success"] = false, ["ErrorMessage"] = "The file " + a.S("fileNo") + " is not in the back end." };
                var row = Store.Get("titlesearches", order.Str("id"));
                row.Data["ParentOrderID"] = order.Str("OrderID");
                row.Data["OrderNumber"] = "JAL-" + order.Str("OrderID");
                Store.Save(row);
                return new JObject { ["success"] = true, ["ErrorMessage"] = "", ["orderId"] = order.Str("OrderID"), ["orderNumber"] = "JAL-" + order.Str("OrderID"), ["orderStatus"] = "Ordered" };
            },
            // an order's updates (JalsaLorUpdate): JALROVIO's update types, a disclaimer for updates, the update filed under its parent order
            ["teltenexapi/getjalrovioupdatetypes"] = a => new JObject { ["success"] = true, ["ErrorMessage"] = "", ["types"] = PartnerList("JALROVIO", "UpdateTypes"), ["emailNotification"] = a.S("emailID") },
            ["teltenexapi/jalrovioupdaterequestdisclaimer"] = a =>
            {
                var disclaimer = Keyed("JALROVIO", "Disclaimers", "Update") as JObject ?? new JObject();
                return new JObject
                {
                    ["success"] = true, ["ErrorMessage"] = "", ["disclaimer"] = disclaimer.Str("disclaimer"),
                    ["disclaimerCheckbox"] = disclaimer.Is("disclaimerCheckbox", true), ["disclaimercheckboxText"] = disclaimer.Str("disclaimercheckboxText")
                };
            },
            ["teltenexapi/jalrovioupdatetitlerequest"] = a =>
            {
                var parent = Store.Where("titlesearches", o => o.Is("Partner", "JALROVIO") && o.Is("OrderID", a.S("orderId")) && o.Num("ClientID") == ClientOf(a)).FirstOrDefault();
                if (parent == null) return new JObject { ["success"] = false, ["ErrorMessage"] = "No JALROVIO order " + a.S("orderId") + " for this file." };
                var update = PlaceOrder("titlesearches", a, "JALROVIO", "Ordered", new JObject
                {
                    ["RequestType"] = a.S("updateType"), ["DocumentType"] = a.S("updateType"), ["UserNote"] = a.S("Notes"), ["Userid"] = a.S("emailID"),
                    ["ParentOrderID"] = parent.Data.Str("OrderID"), ["OrderNumber"] = parent.Data.Str("OrderNumber")
                });
                return update == null ? new JObject { ["success"] = false, ["ErrorMessage"] = "The file " + a.S("fileNo") + " is not in the back end." }
                    : new JObject { ["success"] = true, ["ErrorMessage"] = "", ["orderId"] = update.Str("OrderID"), ["orderNumber"] = update.Str("OrderNumber"), ["orderStatus"] = "Ordered" };
            },
            // notes sent on a file's JALROVIO orders are kept with the file's newest order; JALROVIO's documents are its own, so none come back
            ["teltenexapi/jalrovionotesdocuments"] = a =>
            {
                var order = Store.Where("titlesearches", o => o.Is("Partner", "JALROVIO") && o.Num("ClientID") == ClientOf(a) && o.Num("CCMasterID") == FileOf(a, ClientOf(a))).LastOrDefault();
                if (order == null) return new JObject { ["success"] = false, ["ErrorMessage"] = "No JALROVIO order for the file " + a.S("fileNo") + "." };
                var notes = order.Data["Notes"] as JArray ?? new JArray();
                notes.Add(new JObject { ["Notes"] = a.S("Notes"), ["By"] = a.S("emailID"), ["Documents"] = a["optionalDocumentStorageID"] as JToken ?? new JArray(), ["Sent"] = DateTime.Now });
                order.Data["Notes"] = notes;
                Store.Save(order);
                return new JObject { ["success"] = true, ["ErrorMessage"] = "" };
            },
            ["teltenexapi/gettitlesearchdocumentsbytitleorderid"] = a => new JObject { ["success"] = true, ["ErrorMessage"] = "", ["documents"] = new JArray() },
            ["file/titlesearch/gettitleordernumberbyorderid"] = a =>
                (Store.Where("titlesearches", o => o.Is("OrderID", a.S("orderID")) && o.Num("ClientID") == a.I("clientId")).Select(o => o.Data.Str("OrderNumber")).FirstOrDefault() ?? ""),
            // A Clear2Go order's result is JALROVIO's XML, which a person may add to the order as ClearToGoData.
            ["remittance/getcleartogodata"] = a =>
            {
                var data = Store.Where("titlesearches", o => o.Num("id") == a.L("TitleSearchID") && o.Num("ClientID") == a.I("ClientID")).Select(o => o.Data.Str("ClearToGoData")).FirstOrDefault() ?? "";
                return new JObject { ["success"] = data != "", ["ErrorMessage"] = data == "" ? "No Clear2Go result for this order." : "", ["orderId"] = data };
            },
            ["title/jalrovio/getcountiesbystate"] = a => Keyed("JALROVIO", "Counties", a.S("StateCode")),
            ["title/jalrovio/getbacktitle"] = a =>
            {
                var property = StoredFileProperty(a.L("ccMasterID"));
                var found = Keyed("JALROVIO", "BackTitles", property.Str("PROPSTATE")) as JArray ?? new JArray();
                return found.Count == 0
                    ? new JObject { ["success"] = false, ["ErrorMessage"] = "No back titles were found." }
                    : new JObject { ["success"] = true, ["ErrorMessage"] = "", ["backTitles"] = found, ["backTitleTRDs"] = new JArray() };
            },
        };
    }
}
