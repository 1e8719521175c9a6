// Part of the plain stand-in for the product's back end: the survey partners' routes and the orders
// the gateway's e-mail order form sends for partners without a form of their own (survey, lien,
// title, title curative; an Xchange title partner's order types). Elite's survey goes through its lien route. PropLogix's survey choices are
// its SurveyData list a person puts in the store; an order is filed (surveys, liensearches,
// titlesearches, titlecuratives) with an id and the status "Ordered" and listed by the partner's
// documents route. The stand-in sends no e-mail.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        /// <summary>An order of the e-mail order form: {Result, orderId} (and Response's success, orderId).</summary>
        private static JToken EmailOrder(Args a, string kind, string partner, string type)
        {
            var order = PlaceOrder(kind, a, partner, "Ordered", new JObject { ["DocumentType"] = type, ["Userid"] = a.S("EmailID"), ["UserNote"] = "" });
            return order == null
                ? new JObject { ["Result"] = 1, ["ErrorDescription"] = "The file " + a.S("FileNo") + " is not in the back end.", ["orderId"] = "", ["success"] = false, ["ErrorMessage"] = "The file is not in the back end." }
                : new JObject { ["Result"] = 0, ["ErrorDescription"] = "", ["orderId"] = order.Str("OrderID"), ["success"] = true, ["ErrorMessage"] = "" };
        }

        private static readonly Dictionary<string, Func<Args, JToken>> SurveyRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            // the e-mail order form
            ["user/survey/emailorder"] = a => EmailOrder(a, "surveys", a.S("SurveyPartner"), "Survey"),
            ["user/liensearch/emailorder"] = a => EmailOrder(a, "liensearches", a.S("LienSearchPartner"), "Lien Search"),
            ["user/title/emailorder"] = a => EmailOrder(a, "titlesearches", a.S("TitlePartner"), "Title Search"),
            // an Xchange title partner's order types (IndusAbstract, VisioNet ...): its OrderTypes list, {key: name}
            ["titleplant/titleplantordertype"] = a => new JObject { ["success"] = true, ["ErrorMessage"] = "", ["orderTypes"] = PartnerList(a.S("partnerName"), "OrderTypes", new JObject()) },
            ["user/titlecurative/emailtitlecurativeorder"] = a => EmailOrder(a, "titlecuratives", a.S("LienSearchPartner"), "Title Curative"),
            ["user/survey/getsurveydocumentsbypartner"] = a => OrdersOf("surveys", a, a.S("SurveyPartner")),
            ["user/survey/email/cancelorder"] = a => SetOrderStatus("surveys", a, "orderID", "Cancelled"),

            // PropLogix
            ["user/survey/proplogix/getsurveydata"] = a =>
            {
                var data = PartnerList("PropLogix", "SurveyData", new JObject()) as JObject ?? new JObject();
                data["success"] = true;
                data["ErrorMessage"] = "";
                return data;
            },
            ["user/survey/proplogix/sendsurveyorderrequest"] = a =>
            {
                var order = PlaceOrder("surveys", a, "PropLogix", "Ordered", new JObject
                {
                    ["DocumentType"] = a.S("OrderTypeDescription"), ["NeedByDate"] = a.S("NEedBy"), ["UserNote"] = a.S("Notes"), ["Userid"] = a.S("EmailID")
                });
                return order == null
                    ? new JObject { ["Result"] = 1, ["ErrorDescription"] = "The file is not in the back end.", ["OrderIDFromLienSearchPartner"] = "" }
                    : new JObject { ["Result"] = 0, ["ErrorDescription"] = "", ["OrderIDFromLienSearchPartner"] = order.Str("OrderID") };
            },
            ["user/survey/proplogix/cancelproplogixorder"] = a => SetOrderStatus("surveys", a, "OrderId", "Cancelled"),

            // Target Survey
            ["survey/targetsurvey/createorder"] = a => EmailOrder(a, "surveys", "TargetSurvey", "Survey"),
            ["survey/targetsurvey/updateorder"] = a =>
            {
                var rows = Store.Where("surveys", o => o.Is("OrderID", a.S("OrderId")) && o.Num("ClientID") == a.I("ClientID")).ToList();
                foreach (var o in rows) { o.Data["NeedByDate"] = a.S("DateNeeded"); o.Data["UserNote"] = a.S("PropertyComments"); Store.Save(o); }
                return new JObject { ["success"] = rows.Count > 0, ["ErrorMessage"] = rows.Count > 0 ? "" : "No such order.", ["orderId"] = a.S("OrderId") };
            },
            ["survey/targetsurvey/getorderstatus"] = a =>
            {
                var order = Store.Where("surveys", o => o.Is("OrderID", a.S("orderID")) && o.Num("ClientID") == a.I("ClientID")).FirstOrDefault();
                return order == null ? "No such order." : order.Data.Str("OrderStatus");
            },

            // ME Land: a token while the user has ME Land credentials, else "0"
            ["survey/meland/getmelandtoken"] = a => new JObject { ["Token"] = TelteNex.CollabCredential(a.I("clientid"), a.S("emailAddress"), "ME Land") == null ? "0" : Guid.NewGuid().ToString("N") },
            ["survey/meland/submitmelandsurveywithcomments"] = a =>
            {
                var order = PlaceOrder("surveys", a, "ME Land", "Ordered", new JObject { ["DocumentType"] = "Survey", ["NeedByDate"] = a.S("needByDate"), ["UserNote"] = a.S("comments"), ["Userid"] = a.S("emailAddress") });
                return new JObject { ["HasErrors"] = order == null, ["ErrorDescription"] = order == null ? "The file is not in the back end." : "" };
            },
        };
    }
}
