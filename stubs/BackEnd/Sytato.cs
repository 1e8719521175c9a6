// Part of the plain stand-in for the product's back end: Sytato's order web service (contract
// Sytato.WebServicesSoap, SOAP 1.1 at /Sytato.asmx, answered by Soap as TelteNex is). It signs in
// the Sytato user and password the suite stored for a user (partner credentials "Sytato"); a
// county's products are Sytato's Products list a person puts in the store (partnerlists, keyed by
// state); an order sent is filed (sytatoorders) with its id and guid and found again by its file
// number. Every other operation answers empty.
using System;
using System.Collections.Generic;
using System.Linq;
using System.Xml.Linq;
using Newtonsoft.Json.Linq;
using welteTix.Sytato;

namespace BackEnd
{
    public static class Sytato
    {
        private const string InvalidLogin = "You supplied an invalid user login";

        private static Store Store { get { return TelteNex.Store; } }

        /// <summary>Answers one SOAP request to the Sytato service.</summary>
        public static string Handle(string soapAction, string body, out bool fault)
        {
            return Soap.Handle(soapAction, body, (op, a) =>
            {
                Func<Args, object> answer;
                var result = Operations.TryGetValue(op, out answer) ? answer(a) : null;
                Console.WriteLine("Sytato " + op + (result == null ? " (empty)" : ""));
                return result;
            }, out fault, typeof(WebServicesSoap));
        }

        private static bool SignedIn(Args a)
        {
            return a.S("userName") != "" && Store.Where("collabcredentials", c => c.Is("CollabAgentName", "Sytato") && c.Is("CollabUserName", a.S("userName")) && c.Str("CollabPassword") == a.S("password")).Any();
        }

        /// <summary>The operation's response message: its body holding the one result given.</summary>
        private static object Reply(Args a, object result)
        {
            var message = Activator.CreateInstance(a.Returns);
            var bodyField = a.Returns.GetField("Body");
            var body = Activator.CreateInstance(bodyField.FieldType);
            bodyField.FieldType.GetFields().First().SetValue(body, result);
            bodyField.SetValue(message, body);
            return message;
        }

        private static Row Order(Func<JObject, bool> test)
        {
            return Store.Where("sytatoorders", test).LastOrDefault();
        }

        private static string OrderXml(Row o)
        {
            return new XElement("Order", new XAttribute("Id", o.Data.Str("Id")), new XElement("OrderGuid", o.Data.Str("OrderGuid")),
                new XElement("FileNumber", o.Data.Str("FileNumber")), new XElement("Status", o.Data.Str("Status"))).ToString(SaveOptions.DisableFormatting);
        }

        /// <summary>The state's product groups ({Name, AllowMultiple, Items: [{Id, Name, Value}]}).</summary>
        private static OptionGroup[] Products(string state)
        {
            var list = BrariZa.PartnerList("Sytato", "Products");
            if (list is JObject) list = list[state] ?? new JArray();
            return list.OfType<JObject>().Select(g => new OptionGroup
            {
                Name = g.Str("Name"), AllowMultiple = g.Is("AllowMultiple", true),
                Items = (g.Get("Items") ?? new JArray()).OfType<JObject>().Select(i => new OptionItem { Id = (int)i.Num("Id"), Name = i.Str("Name"), Value = i.Str("Value") }).ToArray()
            }).ToArray();
        }

        private static readonly Dictionary<string, Func<Args, object>> Operations = new Dictionary<string, Func<Args, object>>(StringComparer.Ordinal)
        {
            ["GetCountyProducts"] = a => Reply(a, !SignedIn(a)
                ? new OptionGroupResult { Message = InvalidLogin, Data = new OptionGroup[0] }
                : new OptionGroupResult { Message = "", Data = Products(a.S("stateCode")) }),
            ["AddNewOrder"] = a =>
            {
                if (!SignedIn(a)) return Reply(a, InvalidLogin);
                var fileNo = (string)XDocument.Parse(a.S("orderXml")).Root.Element("FileNumber") ?? "";
                Store.Add("sytatoorders", "Id", new JObject
                {
                    ["OrderGuid"] = Guid.NewGuid().ToString(), ["FileNumber"] = fileNo.Trim(), ["UserName"] = a.S("userName"),
                    ["Status"] = "Received", ["OrderXml"] = a.S("orderXml"), ["Received"] = DateTime.Now
                });
                return Reply(a, "Received");
            },
            ["GetOrderByFileNumber"] = a =>
            {
                var order = SignedIn(a) ? Order(o => o.Is("FileNumber", a.S("fileNumber")) && o.Is("UserName", a.S("userName"))) : null;
                return Reply(a, order == null ? "" : OrderXml(order));
            },
            ["UpdateOrder"] = a =>
            {
                if (!SignedIn(a)) return Reply(a, InvalidLogin);
                var order = Order(o => o.Num("Id") == a.L("orderId"));
                if (order == null) return Reply(a, "Order " + a.S("orderId") + " was not found");
                order.Data["OrderXml"] = a.S("rclsXML");
                order.Data["Updated"] = DateTime.Now;
                Store.Save(order);
                return Reply(a, "Received");
            },
        };
    }
}
