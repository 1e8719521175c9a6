// Part of the plain stand-in for the product's back end: the routes of the gateway's title search
// form (TitleSearchForm) and their sign-in tokens for Old Republic, Independence, RedVision, Entrust Property Research,
// Westcor, The Fund, Beacon and the title plants (Xchange partners), and TitleWave's request
// content. Trading partners, order types, search types and products are the partner's lists a
// person puts in the store (partnerlists); an order is filed (titlesearches) with an id and the
// status "Ordered" and listed by GetTitleSearchDocumentsByPartner and the title plant's order list.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        /// <summary>Files a title search order of the form; the order's row, null where the file is unknown.</summary>
        private static JObject TitleSearchOrder(Args a, string partner, string type, string needBy, string note, string user)
        {
            return PlaceOrder("titlesearches", a, partner, "Ordered", new JObject { ["RequestType"] = type, ["DocumentType"] = type, ["NeedByDate"] = needBy, ["UserNote"] = note, ["Userid"] = user });
        }

        /// <summary>A SubmitOrderResult: the partner's order id, or (unknown file) the error word and why.</summary>
        private static JToken ProviderOrder(JObject order, string error)
        {
            return new JObject { ["providerOrderIDField"] = order == null ? error : order.Str("OrderID"), ["providerDetailResponseField"] = order == null ? "The file is not in the back end." : "" };
        }

        /// <summary>A TitleSearchOrderResponse (Result 0 Success, 1 Failure).</summary>
        private static JToken OrderResult(JObject order)
        {
            return new JObject { ["Result"] = order == null ? 1 : 0, ["ErrorDescription"] = order == null ? "The file is not in the back end." : "", ["OrderIDFromTitleSearchPartner"] = order == null ? "" : order.Str("OrderID") };
        }

        /// <summary>A Response: success, ErrorMessage and orderId.</summary>
        private static JToken Placed(JObject order)
        {
            return new JObject { ["success"] = order != null, ["ErrorMessage"] = order == null ? "The file is not in the back end." : "", ["orderId"] = order == null ? "" : order.Str("OrderID") };
        }

        private static JToken TradingPartners(string partner)
        {
            return new JObject { ["success"] = true, ["ErrorMessage"] = "", ["tradingPartners"] = PartnerList(partner, "TradingPartners", new JObject()) };
        }

        private static JToken OrderTypes(string partner)
        {
            return new JObject { ["Result"] = 0, ["ErrorDescription"] = "", ["OrderTypes"] = PartnerList(partner, "OrderTypes", new JObject()) };
        }

        private static readonly Dictionary<string, Func<Args, JToken>> TitleSearchFormRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            // Old Republic, Independence, First National: a sign-in token for a user whose credentials are stored;
            // trading partners {key: name}; the order by the file's ids
            ["titlesearch/oldrepublic/getoldrepublictitlesearchtoken"] = a => Token(a.I("ClientID"), a.S("telteNexEmailID"), "OldRepublicTitleSearch"),
            ["titlesearch/independence/getindependencetitlesearchtoken"] = a => Token(a.I("ClientID"), a.S("telteNexEmailID"), "IndependenceTitleSearch"),
            ["titlesearch/firstnational/getfirstnationaltitlesearchtoken"] = a => Token(a.I("ClientID"), a.S("telteNexEmailID"), "FirstNationalTitleSearch"),
            ["titlesearch/oldrepublic/gettradingpartnerlist"] = a => TradingPartners("OldRepublicTitleSearch"),
            ["titlesearch/independence/getindependencetradingpartnerlist"] = a => TradingPartners("IndependenceTitleSearch"),
            ["titlesearch/oldrepublic/submitoldrepublictitlesearch"] = a =>
                ProviderOrder(TitleSearchOrder(a, "OldRepublicTitleSearch", a.S("tradingpartner"), a.S("needByDate"), a.S("Notes"), a.S("telteNexEmailID")), "Error"),
            ["titlesearch/independence/submitindependencetitlesearch"] = a =>
                ProviderOrder(TitleSearchOrder(a, "IndependenceTitleSearch", a.S("tradingpartner"), a.S("needByDate"), a.S("Notes"), a.S("telteNexEmailID")), ""),

            // RedVision and Entrust: order types {name: code}
            ["user/titlesearch/redvision/getordertypes"] = a => OrderTypes("RedVisionTitleSearch"),
            ["user/titlesearch/entrustpropertyresearch/getordertypes"] = a => OrderTypes("EntrustPropertyResearchTitleSearch"),
            ["user/titlesearch/redvision/sendtitlesearchorderrequest"] = a =>
                OrderResult(TitleSearchOrder(a, "RedVisionTitleSearch", a.S("OrderType"), a.S("NeedByDate"), a.S("SpecialInstructions"), a.S("EmailID"))),
            ["user/titlesearch/entrustpropertyresearch/sendtitlesearchorderrequest"] = a =>
                OrderResult(TitleSearchOrder(a, "EntrustPropertyResearchTitleSearch", a.S("OrderType"), a.S("NeedByDate"), a.S("SpecialInstructions"), a.S("EmailID"))),

            // Westcor: its search types [{Key (a number), Value}] as the JSON text its answer carries; orders listed as "Westcor"
            ["titlesearch/westcorsearchzip"] = a => new JObject
            {
                ["success"] = true, ["ErrorMessage"] = "",
                ["jsonresponse"] = new JObject { ["searchTypes"] = PartnerList("Westcor", "SearchTypes"), ["counties"] = new JArray() }.ToString(Newtonsoft.Json.Formatting.None)
            },
            ["titlesearch/wcrequestsearchbyfileno"] = a => Placed(TitleSearchOrder(a, "Westcor", a.S("searchTypeString"), a.S("NeededBy"), a.S("Notes"), a.S("User"))),

            // The Fund: its products {code: name}
            ["teltenexapi/thefundgetproductsforfipscountywithvendor"] = a => new JObject { ["success"] = true, ["ErrorMessage"] = "", ["products"] = PartnerList("TheFund", "Products", new JObject()) },
            ["teltenexapi/thefundsubmitproductorder"] = a => Placed(TitleSearchOrder(a, "TheFund", a.S("productName"), a.S("neededByDate"), a.S("notes"), a.S("emailID"))),

            // Beacon's real search (the order id is a number)
            ["client/new/cpljacket/garbetix/beacon/realsearch/submitbeacontitlesearch"] = a =>
            {
                var order = TitleSearchOrder(a, "Beacon", "Title Search", "", "", a.S("emailAddress"));
                return new JObject { ["hasErrors"] = order == null, ["errorDescription"] = order == null ? "The file is not in the back end." : "", ["orderID"] = order == null ? 0 : order.Num("OrderID"), ["orderStatus"] = order == null ? "" : order.Str("OrderStatus") };
            },

            // title plants (Xchange partners): an order of the type picked, the partner's orders for the file
            ["titleplant/create"] = a =>
            {
                var types = PartnerList(a.S("partnerName"), "OrderTypes", new JObject()) as JObject;
                return Placed(TitleSearchOrder(a, a.S("partnerName"), types == null ? a.S("orderTypeID") : types.Str(a.S("orderTypeID")), a.S("dateNeededBy"), a.S("Notes"), a.S("emailID")));
            },
            ["titleplant/titleplantordersbyclientandfile"] = a => new JObject
            {
                ["success"] = true, ["ErrorMessage"] = "",
                ["orders"] = new JArray(TelteNex.Orders("titlesearches", a.I("ClientID"), a.L("ccMasterID")).Where(o => o.Data.Is("Partner", PartnerName(a.S("TitleSearchPartner"))))
                    .Select(o => new JObject { ["TitlePlantRequestID"] = o.Data.Num("id"), ["OrderID"] = o.Data.Str("OrderID"), ["OrderStatus"] = o.Data.Str("OrderStatus"), ["CreateDateTime"] = o.Data.Get("CreateDatetime"), ["DocumentName"] = o.Data.Str("Documentname") }))
            },

            // TitleWave: an order's content, the request sent and the notes put with it (titlesearchcontents: OrderID, PartnerNotes, Status)
            ["title/titlewave/requestcontent"] = a => new JArray(Store.Where("titlesearches", o => o.Is("Partner", "TitleWave") && o.Is("OrderID", a.S("orderID")) && o.Num("ClientID") == ClientOf(a))
                .Select(o => new JObject
                {
                    ["ID"] = o.Data.Num("id"), ["requestType"] = "Order", ["TitleSearchRequestcontent"] = o.Data.Str("Request"), ["PartnerNotes"] = o.Data.Str("UserNote"),
                    ["dateAdded"] = o.Data.Get("CreateDatetime"), ["Status"] = o.Data.Str("OrderStatus")
                })
                .Concat(Store.Where("titlesearchcontents", c => c.Is("OrderID", a.S("orderID"))).Select(c => c.Data))),
        };
    }
}
