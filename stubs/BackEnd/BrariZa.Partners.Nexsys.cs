// Part of the plain stand-in for the product's back end: Nexsys's remote signing routes. An order the
// suite creates for a file is filed (remotesignings) with its participants and documents as the
// suite adds, changes and deletes them, and is listed (by partner: Nexsys's have none, DocuSign's
// BrariZa.DocuSign.cs files), detailed and cancelled here. The signing
// session and its signed documents are Nexsys's own: no session address or document comes back.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        private static Row Signing(string orderId)
        {
            return Store.Where("remotesignings", o => o.Is("OrderID", orderId)).FirstOrDefault();
        }

        private static JArray SigningList(Row o, string member)
        {
            return (JArray)(o.Data.Get(member) ?? (o.Data[member] = new JArray()));
        }

        private static JToken Resp(bool success, string error = "") { return new JObject { ["success"] = success, ["errormessage"] = error, ["ErrorMessage"] = error }; }

        /// <summary>Adds or replaces (by Id) the items of an order's list given as the request's Add/Update member.</summary>
        private static JToken SigningChange(Args a, string member, string adding, string updating)
        {
            var order = Signing(a.S("orderID"));
            var given = (a[adding] ?? a[updating]) as JToken;
            if (order == null || given == null) return Resp(false, "No such order.");
            var list = SigningList(order, member);
            foreach (var item in (given is JArray ? given.OfType<JObject>() : new[] { given as JObject }).Where(x => x != null).ToList())
            {
                var old = list.OfType<JObject>().FirstOrDefault(x => x.Num("Id") != 0 && x.Num("Id") == item.Num("Id"));
                if (old != null) old.Replace(item);
                else { item["Id"] = long.Parse(order.Key) * 1000 + list.Count + 1; list.Add(item); }
            }
            Store.Save(order);
            return Resp(true);
        }

        private static bool SigningRemove(string member, string id)
        {
            foreach (var order in Store.All("remotesignings"))
            {
                var item = SigningList(order, member).OfType<JObject>().FirstOrDefault(x => x.Is("Id", id) || x.Is("id", id) || x.Is("documentid", id));
                if (item == null) continue;
                item.Remove();
                Store.Save(order);
                return true;
            }
            return false;
        }

        private static readonly Dictionary<string, Func<Args, JToken>> NexsysRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["remotesigning/getorders"] = a =>
            {
                var orders = Store.Where("remotesignings", o => o.Num("CCMasterID") == a.L("ccMasterID") && o.Num("ClientID") == a.I("ClientID")
                    && string.Equals(o.Str("Partner") == "" ? "Nexsys" : o.Str("Partner"), a.S("partner"), StringComparison.OrdinalIgnoreCase)).ToList();
                var answer = (JObject)Resp(true);
                answer["orders"] = Rows(orders);
                answer["orderID"] = orders.Count == 0 ? "" : orders.Last().Data.Str("OrderID");
                answer["NexsysURI"] = "";
                return answer;
            },
            ["remotesigning/getorderdetail"] = a =>
            {
                var order = Signing(a.S("orderID"));
                if (order == null) return Resp(false, "No such order.");
                var answer = (JObject)Resp(true);
                answer["orders"] = Rows(new[] { order });
                answer["orderID"] = order.Data.Str("OrderID");
                answer["participants"] = new JObject { ["success"] = true, ["particpants"] = SigningList(order, "Participants") };
                answer["documents"] = new JObject { ["success"] = true, ["documents"] = SigningList(order, "Documents") };
                return answer;
            },
            ["nexsys/createorder"] = a =>
            {
                if (TelteNex.File(a.L("ccMasterID")) == null) return Resp(false, "The file is not in the back end.");
                var row = Store.Add("remotesignings", "ID", new JObject
                {
                    ["CCMasterID"] = a.L("ccMasterID"), ["ClientID"] = a.I("ClientID"), ["OrderType"] = a.S("orderType"), ["signingState"] = a.S("signingStateCode"),
                    ["OrderStatus"] = "Created", ["CreatedBy"] = a.S("emailAddress"), ["ModifiedDateTime"] = DateTime.Now, ["ScheduleDate"] = a.S("scheduledDateTimeTZClient"), ["lkpPartner"] = 0
                });
                row.Data["OrderID"] = "NX-" + row.Key;
                Store.Save(row);
                return Resp(true);
            },
            ["nexsys/getparticipants"] = a =>
            {
                var order = Signing(a.S("OrderID"));
                return order == null ? Resp(false, "No such order.") : new JObject { ["success"] = true, ["ErrorMessage"] = "", ["particpants"] = SigningList(order, "Participants") };
            },
            ["nexsys/addparticipant"] = a => SigningChange(a, "Participants", "AddParticipant", "UpdateParticipant"),
            ["nexsys/updateparticipant"] = a => SigningChange(a, "Participants", "AddParticipant", "UpdateParticipant"),
            ["nexsys/deleteparticipant"] = a => SigningRemove("Participants", a.S("participantID")) ? "" : "No such participant.",
            ["nexsys/adddocument"] = a => SigningChange(a, "Documents", "AddDocument", "UpdateDocument"),
            ["nexsys/deletedocument"] = a => Resp(SigningRemove("Documents", a.S("DocumentID")), "No such document."),
            ["nexsys/cancelorder"] = a =>
            {
                var order = Signing(a.S("OrderID"));
                if (order == null) return Resp(false, "No such order.");
                order.Data["OrderStatus"] = "Cancelled";
                order.Data["ModifiedDateTime"] = DateTime.Now;
                Store.Save(order);
                return Resp(true);
            },
            ["nexsys/getsessionurl"] = a => Resp(false, "The signing session is Nexsys's own: the back end stand-in has none."),
            ["nexsys/downloaddocuments"] = a => Resp(false, "Nexsys has sent no signed documents for this order."),
        };
    }
}
