// Part of the plain stand-in for the product's back end: the lien search partners' routes (Integrity
// and the other LienSearch-form partners, Elite Property Research, Exacta, PropLogix with its HOA, tax
// certificate, payoff and curative orders, Skyline, NTS). Order types and product options are the
// partner's lists a person puts in the store (partnerlists); an order is filed (liensearches, hoaids,
// taxcertificates, paymenttrackings, titlecuratives) with an id and the status "Ordered", listed by
// the partner's documents route, and held, cancelled or refreshed here.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        /// <summary>LienSearchOrderTypesResponse: the partner's OrderTypes ([{OrderTypeID, OrderTypeDescription}]).</summary>
        private static JToken LienOrderTypes(Args a)
        {
            var types = PartnerList(PartnerName(a.S("LienSearchPartner")), "OrderTypes");
            // PropLogix's list is a name-to-number dictionary.
            if (types is JObject) types = new JArray(((JObject)types).Properties().Select(p => new JObject { ["OrderTypeID"] = p.Value, ["OrderTypeDescription"] = p.Name }));
            return new JObject { ["Result"] = 0, ["OrderTypes"] = types, ["ErrorDescription"] = "" };
        }

        /// <summary>A LienSearchOrderRequest filed as the partner's order (LienSearchOrderResponse).</summary>
        private static JToken LienOrder(Args a, string kind, string partner = null)
        {
            var order = PlaceOrder(kind, a, partner ?? a.S("LienSearchPartner"), "Ordered", new JObject
            {
                ["DocumentType"] = a.S("OrderTypeDescription"), ["NeedByDate"] = a.S("NeedByDate"), ["UserNote"] = a.S("SpecialInstructions"),
                ["Userid"] = a.S("EmailID"), ["Price"] = ""
            });
            return order == null
                ? new JObject { ["Result"] = 1, ["ErrorDescription"] = "The file " + a.S("FileNo") + " is not in the back end.", ["OrderIDFromLienSearchPartner"] = "" }
                : new JObject { ["Result"] = 0, ["ErrorDescription"] = "", ["OrderIDFromLienSearchPartner"] = order.Str("OrderID") };
        }

        /// <summary>An order sent with CCMasterID and ClientID (Elite, Skyline): EPRSubmitOrderResponse.</summary>
        private static JToken SubmittedOrder(Args a, string kind, string partner, JObject members)
        {
            var order = PlaceOrder(kind, a, partner, "Ordered", members);
            return order == null
                ? new JObject { ["Result"] = 1, ["ErrorDescription"] = "The file is not in the back end.", ["OrderID"] = "" }
                : new JObject { ["Result"] = 0, ["ErrorDescription"] = "", ["credentialsValid"] = true, ["OrderID"] = order.Str("OrderID") };
        }

        private static readonly Dictionary<string, Func<Args, JToken>> LienRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            // the LienSearch form's partners
            ["user/liensearch/getordertypes"] = LienOrderTypes,
            ["user/liensearch/integrityliensearch/getordertypes"] = LienOrderTypes,
            ["user/liensearch/clearchoice/getordertypes"] = LienOrderTypes,
            ["user/liensearch/abramowitzpropertyresearch/getordertypes"] = LienOrderTypes,
            ["user/liensearch/targetpropertyresearch/getordertypes"] = LienOrderTypes,
            ["user/liensearch/entrustpropertyresearch/getordertypes"] = LienOrderTypes,
            ["user/liensearch/propertydebtresearch/sendliensearchorderrequest"] = a => LienOrder(a, "liensearches", "PropertyDebtResearch"),
            ["user/liensearch/integrityliensearch/sendliensearchorderrequest"] = a => LienOrder(a, "liensearches"),
            ["user/liensearch/clearchoice/sendliensearchorderrequest"] = a => LienOrder(a, "liensearches"),
            ["user/liensearch/abramowitzpropertyresearch/sendliensearchorderrequest"] = a => LienOrder(a, "liensearches"),
            ["user/liensearch/targetpropertyresearch/sendliensearchorderrequest"] = a => LienOrder(a, "liensearches"),
            ["user/liensearch/entrustpropertyresearch/sendliensearchorderrequest"] = a => LienOrder(a, "liensearches"),
            ["user/liensearch/getliensearchdocumentsbypartner"] = a => OrdersOf("liensearches", a, a.S("LienSearchPartner")),
            ["user/lien/email/cancelorder"] = a => SetOrderStatus("liensearches", a, "orderID", "Cancelled"),

            // Elite Property Research
            ["liensearch/epr/submiteprliensearch"] = a => SubmittedOrder(a, "liensearches", "Elite Property Research", new JObject
            {
                ["DocumentType"] = a.S("productName"), ["NeedByDate"] = a.S("needByDate"), ["UserNote"] = a.S("comment"), ["Userid"] = a.S("emailAddress")
            }),
            ["liensearch/epr/cancelorder"] = a => SetOrderStatus("liensearches", a, "OrderID", "Cancelled"),
            // Exacta (from the e-mail order form): the product picked and the parties, as query arguments
            ["liensearch/exacta/submitliensearch"] = a =>
            {
                var order = PlaceOrder("liensearches", a, "Exacta Lien Search", "Ordered", new JObject
                {
                    ["DocumentType"] = a.S("productName"), ["RequestType"] = a.S("productName"), ["NeedByDate"] = a.S("needByDate"), ["UserNote"] = a.S("notes"), ["Userid"] = a.S("userEmail"),
                    ["Rush"] = a.S("is24HourRush") == "YES" ? "24 hours" : a.S("is48HourRush") == "YES" ? "48 hours" : ""
                });
                return order == null ? new JObject { ["errors"] = "The file is not in the back end.", ["ExactaLienOrderNumber"] = "", ["StarsOrderID"] = "" }
                    : new JObject { ["errors"] = "", ["ExactaLienOrderNumber"] = "EX-" + order.Str("OrderID"), ["StarsOrderID"] = order.Str("OrderID") };
            },

            // PropLogix: lien search, HOA identification, tax certificate, payoff tracking, title curative
            ["user/liensearch/proplogix/getproplogixordertypes"] = a => PartnerList("PropLogix", "OrderTypes", new JObject()),
            ["user/liensearch/proplogix/getproplogixlienproductoptions"] = a => PartnerList("PropLogix", "ProductOptions", new JObject()),
            ["user/liensearch/proplogix/getproplogixdefaultproductoptionsbyordertype"] = a => PartnerList("PropLogix", "DefaultProductOptions", new JObject())[a.S("OrderType")] ?? new JArray(),
            ["user/liensearch/proplogix/sendliensearchorderrequest"] = a => LienOrder(a, "liensearches"),
            ["user/hoaid/proplogix/sendhoaidorderrequest"] = a => LienOrder(a, "hoaids"),
            ["user/taxcertificate/proplogix/sendproplogixtaxcertificateorderrequest"] = a => LienOrder(a, "taxcertificates"),
            ["user/payofftracking/proplogix/sendpayofftrackingorderrequest"] = a => LienOrder(a, "paymenttrackings"),
            ["user/titlecurative/proplogix/sendtitlecurativeorderrequest"] = a => LienOrder(a, "titlecuratives"),
            ["user/hoaid/gethoaiddocumentsbypartner"] = a => OrdersOf("hoaids", a, a.S("LienSearchPartner")),
            ["user/taxcertificate/gettaxcertificatedocumentsbypartner"] = a => OrdersOf("taxcertificates", a, a.S("LienSearchPartner")),
            ["user/paymenttracking/getpaymenttrackingdocumentsbypartner"] = a => OrdersOf("paymenttrackings", a, a.S("LienSearchPartner")),
            ["user/titlecurative/gettitlecurativedocumentsbypartner"] = a => OrdersOf("titlecuratives", a, a.S("LienSearchPartner")),
            ["user/liensearch/proplogix/holdproplogixorder"] = a => SetOrderStatus("liensearches", a, "OrderId", "Held"),
            ["user/hoaid/proplogix/holdproplogixhoaidorder"] = a => SetOrderStatus("hoaids", a, "OrderId", "Held"),
            ["user/taxcertificate/proplogix/holdproplogixtaxcertificateorder"] = a => SetOrderStatus("taxcertificates", a, "OrderId", "Held"),
            ["user/payofftracking/proplogix/holdproplogixpayofftrackingorder"] = a => SetOrderStatus("paymenttrackings", a, "OrderId", "Held"),
            ["user/titlecurative/proplogix/holdproplogixtitlecurativeorder"] = a => SetOrderStatus("titlecuratives", a, "OrderId", "Held"),
            ["user/liensearch/proplogix/cancelproplogixorder"] = a => SetOrderStatus("liensearches", a, "OrderId", "Cancelled"),
            ["user/hoaid/proplogix/cancelproplogixhoaidorder"] = a => SetOrderStatus("hoaids", a, "OrderId", "Cancelled"),
            ["user/taxcertificate/proplogix/cancelproplogixtaxcertificateorder"] = a => SetOrderStatus("taxcertificates", a, "OrderId", "Cancelled"),
            ["user/payofftracking/proplogix/cancelproplogixpayofftrackingorder"] = a => SetOrderStatus("paymenttrackings", a, "OrderId", "Cancelled"),
            ["user/titlecurative/proplogix/cancelproplogixtitlecurativeorder"] = a => SetOrderStatus("titlecuratives", a, "OrderId", "Cancelled"),
            ["user/liensearch/proplogix/updateproplogixorder"] = a =>
            {
                var rows = Store.Where("liensearches", o => o.Is("OrderID", a.S("orderID")) && o.Num("ClientID") == a.I("clientID")).ToList();
                foreach (var o in rows) { o.Data["UserNote"] = a.S("UserNote"); o.Data["NeedByDate"] = a.S("NeedByDate"); Store.Save(o); }
                return new JObject { ["success"] = rows.Count > 0, ["ErrorMessage"] = rows.Count > 0 ? "Order " + a.S("orderID") + " updated." : "No such order.", ["orderId"] = a.S("orderID") };
            },

            // Skyline: order types (each with its available_services), property types
            ["liensearch/skylinelien/getordertypes"] = a => new JObject { ["success"] = true, ["errorDescription"] = "", ["orderTypes"] = PartnerList("Skyline Lien Search", "OrderTypes") },
            ["liensearch/skylinelien/getpropertytypes"] = a => new JObject { ["success"] = true, ["errorDescription"] = "", ["propertyTypes"] = PartnerList("Skyline Lien Search", "PropertyTypes") },
            ["liensearch/skylinelien/getlienordertypeservices"] = a =>
            {
                var type = PartnerList("Skyline Lien Search", "OrderTypes").OfType<JObject>().FirstOrDefault(t => t.Is("name", a.S("lienType")));
                return new JObject
                {
                    ["success"] = type != null, ["errorDescription"] = type == null ? "No such order type." : "",
                    ["SkylineLienOrderServiceOrderType"] = type == null ? null : new JObject { ["order_type"] = type.Get("order_type"), ["name"] = type.Get("name"), ["available_services"] = type.Get("available_services") ?? new JArray() }
                };
            },
            ["liensearch/skylinelien/submitliensearch"] = a => SubmittedOrder(a, "liensearches", "Skyline Lien Search", new JObject
            {
                ["DocumentType"] = a.S("orderTypeText"), ["NeedByDate"] = a.S("needByDate"), ["UserNote"] = a.S("specialInstructions"), ["Userid"] = a.S("emailAddress")
            }),
            ["liensearch/skylinelien/refreshorderstatus"] = a =>
            {
                var order = Store.Where("liensearches", o => o.Is("OrderID", a.S("orderID")) && o.Num("CCMasterID") == a.L("CCMasterID")).FirstOrDefault();
                return new JObject
                {
                    ["success"] = order != null, ["ErrorMessage"] = order == null ? "No such order." : "", ["orderId"] = a.S("orderID"),
                    ["status"] = order == null ? "" : order.Data.Str("OrderStatus"), ["docs"] = new JArray()
                };
            },

            // NTS: the address its orders are e-mailed to (its EmailAddress list: a string a person puts in the store)
            ["user/documents/getntsliensearchemailaddress"] = a => PartnerList("NetworkTransactionSolutions", "EmailAddress", ""),
        };
    }
}
