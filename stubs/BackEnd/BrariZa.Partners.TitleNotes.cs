// Part of the plain stand-in for the product's back end: what the title search forms send after an
// order (TitleSearchForm's notes, documents, cancel and bring-down commands; Sytato's and
// TitleWave's notes and documents). A note sent to Old Republic, Independence, First National or
// Westcor is filed (titlesearchnotes: Partner, ClientID, OrderID, note, noteDate, publishedBy) and
// comes back in that order's notes; a document sent is added to the order's Documents (its
// DocumentIDs); a Westcor cancellation sets the order's status; TitleWave's notes are the order's
// request content (titlesearchcontents); The Fund's bring-down is filed as the others' are. The
// documents the partners publish on an order are theirs: that list is empty.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        /// <summary>A partner's order by its OrderID (for the client, where given).</summary>
        private static Row SearchOrder(string partner, string orderId, int clientId)
        {
            return Store.Where("titlesearches", o => o.Is("Partner", partner) && o.Is("OrderID", orderId) && (clientId == 0 || o.Num("ClientID") == clientId)).FirstOrDefault();
        }

        /// <summary>Adds document ids to an order's Documents; false where there is no such order.</summary>
        private static bool AddDocuments(Row order, IEnumerable<JToken> ids)
        {
            if (order == null) return false;
            var docs = order.Data["Documents"] as JArray ?? new JArray();
            foreach (var id in ids) docs.Add(id);
            order.Data["Documents"] = docs;
            Store.Save(order);
            return true;
        }

        /// <summary>Files a note on a partner's order; the note's row, null where there is no such order.</summary>
        private static Row AddNote(string partner, string orderId, int clientId, string note, string user)
        {
            if (SearchOrder(partner, orderId, clientId) == null) return null;
            return Store.Add("titlesearchnotes", "ID", new JObject
            {
                ["Partner"] = partner, ["ClientID"] = clientId, ["OrderID"] = orderId, ["note"] = note, ["noteDate"] = DateTime.Now.ToString("g"), ["publishedBy"] = user
            });
        }

        private static JToken Notes(string partner, Args a)
        {
            return new JArray(Store.Where("titlesearchnotes", n => n.Is("Partner", partner) && n.Is("OrderID", a.S("orderID")) && n.Num("ClientID") == a.I("ClientID"))
                .Select(n => new JObject { ["note"] = n.Data.Str("note"), ["noteDate"] = n.Data.Str("noteDate"), ["publishedBy"] = n.Data.Str("publishedBy") }));
        }

        /// <summary>A ClosingMarketResult: the note's or order's id, or why nothing was filed.</summary>
        private static JToken Filed(long id)
        {
            return new JObject { ["closingMarketTransactionIDField"] = id, ["transactionDescriptionField"] = id == 0 ? "No such order." : "" };
        }

        private static JToken NoteRoute(string partner, Args a)
        {
            var note = AddNote(partner, a.S("orderID"), a.I("ClientID"), a.S("noteText"), a.S("telteNexEmailID"));
            return Filed(note == null ? 0 : note.Data.Num("ID"));
        }

        private static JToken DocumentRoute(string partner, Args a)
        {
            var order = SearchOrder(partner, a.S("orderID"), a.I("ClientID"));
            return Filed(AddDocuments(order, new JToken[] { a.L("documentId") }) ? order.Data.Num("id") : 0);
        }

        private static readonly Dictionary<string, Func<Args, JToken>> TitleNotesRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["titlesearch/oldrepublic/getordernotesforoldrepublictitlesearchorder"] = a => Notes("OldRepublicTitleSearch", a),
            ["titlesearch/independence/getordernotesforindependencetitlesearchorder"] = a => Notes("IndependenceTitleSearch", a),
            ["titlesearch/firstnational/getordernotesforfirstnationaltitlesearchorder"] = a => Notes("FirstNationalTitleSearch", a),
            ["titlesearch/westcor/getordernotesforwestcortitlesearchorder"] = a => Notes("Westcor", a),
            ["titlesearch/oldrepublic/addnotetooldrepublictitlesearchorder"] = a => NoteRoute("OldRepublicTitleSearch", a),
            ["titlesearch/independence/addnotetoindependencetitlesearchorder"] = a => NoteRoute("IndependenceTitleSearch", a),
            ["titlesearch/firstnational/addnotetofirstnationaltitlesearchorder"] = a => NoteRoute("FirstNationalTitleSearch", a),
            ["titlesearch/oldrepublic/adddocumenttooldrepublictitlesearchorder"] = a => DocumentRoute("OldRepublicTitleSearch", a),
            ["titlesearch/independence/adddocumenttoindependencetitlesearchorder"] = a => DocumentRoute("IndependenceTitleSearch", a),
            ["titlesearch/firstnational/adddocumenttofirstnationaltitlesearchorder"] = a => DocumentRoute("FirstNationalTitleSearch", a),

            // the documents Old Republic, Independence and First National publish on an order are theirs: none come back
            ["titlesearch/oldrepublic/getorderdocumentsforoldrepublictitlesearchorder"] = a => new JArray(),
            ["titlesearch/independence/getorderdocumentsforindependencetitlesearchorder"] = a => new JArray(),
            ["titlesearch/firstnational/getorderdocumentsforfirstnationaltitlesearchorder"] = a => new JArray(),

            // Westcor: a plant action (a note to the plant, a cancellation) on an order; documents sent for an order
            ["titlesearch/wcsendplantaction"] = a =>
            {
                var order = SearchOrder("Westcor", a.S("orderID"), 0);
                if (order == null) return new JObject { ["success"] = false, ["errormessage"] = "No Westcor order " + a.S("orderID") + ".", ["plantActionResponse"] = "" };
                AddNote("Westcor", a.S("orderID"), (int)order.Data.Num("ClientID"), a.S("plantAction") + ": " + a.S("comments"), a.S("emailID"));
                if (a.S("plantAction") == "Cancellation") { order.Data["OrderStatus"] = "Canceled"; Store.Save(order); }
                return new JObject { ["success"] = true, ["errormessage"] = "", ["plantActionResponse"] = a.S("plantAction") + " sent for order " + a.S("orderID") + "." };
            },
            ["titlesearch/wcsubmitdocuments"] = a =>
                Done(AddDocuments(SearchOrder("Westcor", a.S("ccorderID"), ClientOf(a)), (Body(a)["optionalDocumentStorageID"] as JArray) ?? new JArray()), "No such Westcor order."),

            // The Fund's bring-down of one of its orders
            ["title/thefund/thefundorderbringdown"] = a => OrderBringDown(a, "TheFund", a.S("TheFundOrderID")),

            // Sytato: a document added to an order (by its guid)
            ["title/sytato/updateorderdocuments"] = a =>
            {
                var order = Store.Where("sytatoorders", o => o.Is("OrderGuid", a.S("OrderGuid"))).FirstOrDefault();
                if (order == null) return Done(false, "No Sytato order " + a.S("OrderGuid") + ".");
                var docs = order.Data["Documents"] as JArray ?? new JArray();
                docs.Add(new JObject { ["docID"] = a.L("docID"), ["docType"] = a.S("docType") });
                order.Data["Documents"] = docs;
                Store.Save(order);
                return Done(true);
            },

            // TitleWave: notes and documents sent for an order (its request content after)
            ["title/titlewave/jwt/notesdocuments"] = a =>
            {
                var order = SearchOrder("TitleWave", a.S("orderID"), ClientOf(a));
                if (!AddDocuments(order, (Body(a)["docs"] as JArray) ?? new JArray())) return Done(false, "No TitleWave order " + a.S("orderID") + ".");
                Store.Add("titlesearchcontents", "ID", new JObject
                {
                    ["OrderID"] = a.S("orderID"), ["requestType"] = "Notes/Documents", ["PartnerNotes"] = a.S("Notes"), ["dateAdded"] = DateTime.Now, ["Status"] = "Sent",
                    ["TitleSearchRequestcontent"] = Body(a).ToString(Newtonsoft.Json.Formatting.None)
                });
                return Done(true);
            },
        };
    }
}
