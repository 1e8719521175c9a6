// Part of the plain stand-in for the product's back end: JALROVIO's title search routes (the
// gateway's JalsaLorTitleSearch form; its firms and offices are those of BrariZa.CplJackets.Jalrovio.cs).
// JALROVIO's transaction types, products, disclaimers, update types, counties and back titles are its
// lists a person puts in the store (partnerlists, README), a back title's document the one put with it or
// a PDF of its record; a user without JALROVIO credentials stored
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

        /// <summary>JALROVIO's back titles (or TRDs) of the file's state; of every state while the back end has none for the file.</summary>
        private static IEnumerable<JObject> BackTitles(string list, long ccMasterId)
        {
            var state = StoredFileProperty(ccMasterId).Str("PROPSTATE");
            var all = PartnerList("JALROVIO", list, new JObject());
            var lists = state != "" ? new[] { Keyed("JALROVIO", list, state) } : all is JObject ? ((JObject)all).Properties().Select(p => p.Value) : new[] { all };
            return lists.OfType<JArray>().SelectMany(l => l.OfType<JObject>());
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
                // the state's back titles that hold every text searched for (owner, street, APN, policy number ...)
                var searched = new[] { "lastName", "streetNum", "streetName", "city", "zipCode", "APN", "unitLot", "condoSubdiv", "policyNumber", "fileNum" }.Select(a.S).Where(t => t != "").ToList();
                var found = new JArray(BackTitles("BackTitles", a.L("ccMasterID"))
                    .Where(t => searched.All(text => t.Properties().Any(p => p.Value.ToString().IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0))));
                return found.Count == 0
                    ? new JObject { ["success"] = false, ["ErrorMessage"] = "No back titles were found." }
                    : new JObject { ["success"] = true, ["ErrorMessage"] = "", ["backTitles"] = found, ["backTitleTRDs"] = new JArray(BackTitles("BackTitleTRDs", a.L("ccMasterID"))) };
            },
            // A back title's document: the one a person put with it (fileName, base64File), else a PDF of its record;
            // saved (saveBackTItle) as a document of the file where the client keeps its documents in the cloud.
            ["title/jalrovio/retrievebacktitle"] = a =>
            {
                var title = BackTitles(a.B("isTRD") ? "BackTitleTRDs" : "BackTitles", a.L("ccmasterID")).FirstOrDefault(t => t.Is("ID", a.S("backTitleID")));
                if (title == null) return new JObject { ["success"] = false, ["ErrorMessage"] = "No back title " + a.S("backTitleID") + "." };
                var name = title.Str("fileName") != "" ? title.Str("fileName") : "Back Title " + title.Str("ID") + ".pdf";
                var content = title.Str("base64File") != "" ? Convert.FromBase64String(title.Str("base64File"))
                    : Pdf("JALROVIO back title " + title.Str("ID"), title.Properties().Select(p => p.Name + ": " + p.Value));
                var client = TelteNex.ClientById(a.I("ClientID"));
                if (a.B("saveBackTItle") && client != null && client.Is("AreDocsInCloud", true))
                {
                    try { PartnerDocument(a.I("ClientID"), a.L("ccmasterID"), name, "Back Title", a.S("emailID"), content); }
                    catch (Exception e) { return new JObject { ["success"] = false, ["ErrorMessage"] = "The back title could not be stored: " + e.Message }; }
                }
                return new JObject { ["success"] = true, ["ErrorMessage"] = "", ["fileName"] = name, ["base64File"] = Convert.ToBase64String(content) };
            },
        };
    }
}
