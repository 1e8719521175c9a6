// Part of the plain stand-in for the product's back end: the closing partners' routes (NotaryLoop's
// signings, NextDeal's digital documents, Fidelity's ePay, Ernst's recording rates; SafeEscrow's are
// in BrariZa.Partners.SafeEscrow.cs). What only the partner makes (NotaryLoop's notaries and ZIP codes,
// NextDeal's document types, Fidelity's agents, banks and the premiums its agents owe per file, Ernst's
// jurisdictions, questions and its rate answer) is lists a person puts in the store (partnerlists);
// what the suite sends (a signing order, its notes, a digital documents order, a payment) is filed
// (notaryloop, nextdealorders, epayments) and comes back in the partner's lists. The stand-in sends no e-mail.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        /// <summary>
        /// Replied builds every partner answer with success and ErrorMessage, then copies in any
        /// extra properties given, so the routes add their lists and ids to it. NotaryLoop orders
        /// get the id "NL-" plus the store's next id, which is read before the row is added.
        /// NotaryOrder finds an order by that id or by its row ID, and notes are appended to the
        /// order's history array, which is created when absent. A NextDeal order is reused when
        /// orderID matches; otherwise it is created as "ND-" plus its row key. Each send overwrites
        /// the order's status and request body, and the answer's nextDealURL is always empty. Ernst
        /// rates are looked up by the state of the file's stored property. ePay records one payment
        /// row per file allocation, and the balances route hides any FileNumber that appears in any
        /// stored payment, whatever its client or agent.
        /// </summary>
        private static JToken Replied(bool success, string error = "", JObject more = null)
        {
            var answer = new JObject { ["success"] = success, ["ErrorMessage"] = error };
            if (more != null) foreach (var p in more.Properties()) answer[p.Name] = p.Value;
            return answer;
        }

        // An order by its NotaryLoop order id, or by its ID (the form asks for its content by ID).
        private static Row NotaryOrder(Args a)
        {
            return Store.Where("notaryloop", o => o.Is("NLOrderID", a.S("OrderID")) || o.Is("ID", a.S("OrderID"))).FirstOrDefault();
        }

        private static readonly Dictionary<string, Func<Args, JToken>> ClosingRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            // NotaryLoop
            ["user/notaryloop/sendemailtonotaryloop"] = a => true,
            ["teltenexapi/nlgetnotaries"] = a => Replied(true, "", new JObject { ["notaries"] = PartnerList("NotaryLoop", "Notaries") }),
            ["teltenexapi/getcountyinfobyzipcode"] = a => Keyed("NotaryLoop", "ZipCodes", a.S("zipCode") != "" ? a.S("zipCode") : a.S("zip")),
            ["notaryloop/getsigningaddressesfornotaryloopclient"] = a => new JArray(Store.Where("notaryloop", o => o.Num("ClientID") == a.I("ClientId"))
                .Select(o => o.Data.Str("signingAddress")).Where(s => s != "").Distinct()),
            ["teltenexapi/nlsubmitorder"] = a =>
            {
                var clientId = ClientOf(a);
                var file = TelteNex.File(clientId, a.S("fileNo").Trim());
                if (file == null) return Replied(false, "The file " + a.S("fileNo") + " is not in the back end.");
                var n = Store.NextId("notaryloop");
                var content = new JObject
                {
                    ["agency_id"] = a.S("agency_id"),
                    ["signing_address_data"] = new JObject { ["address"] = a.S("signingAddress"), ["city"] = a.S("signingCity"), ["state"] = a.S("signingState"), ["zip"] = a.S("signingZip") },
                    ["borrower_data"] = a.S("SigningServiceFor").IndexOf("Borrower", StringComparison.OrdinalIgnoreCase) >= 0 ? new JObject() : null
                };
                Store.Add("notaryloop", "ID", new JObject
                {
                    ["NLOrderID"] = "NL-" + n, ["CCMasterID"] = long.Parse(file.Key), ["ClientID"] = clientId, ["OrderStatus"] = "Ordered", ["userID"] = a.S("emailID"),
                    ["CreatedDateTime"] = DateTime.Now, ["CreatedBy"] = a.S("emailID"), ["signingAddress"] = a.S("signingAddress"),
                    ["history"] = new JArray(new JObject { ["createdDateTime"] = DateTime.Now.ToString("s"), ["requestContent"] = content.ToString(Newtonsoft.Json.Formatting.None), ["isDocument"] = false, ["order_id"] = "NL-" + n })
                });
                return Replied(true, "", new JObject { ["orderId"] = "NL-" + n });
            },
            ["teltenexapi/getnotarylooporders"] = a =>
            {
                var clientId = ClientOf(a);
                var file = TelteNex.File(clientId, a.S("fileNo").Trim());
                return Replied(true, "", new JObject { ["orders"] = file == null ? new JArray() : Rows(Store.Where("notaryloop", o => o.Num("CCMasterID") == long.Parse(file.Key))) });
            },
            ["notaryloop/getnlresponsedocuments"] = a => new JArray(), // the signed documents are NotaryLoop's own
            ["teltenexapi/nlgetorderdatabyorderid"] = a =>
            {
                var order = NotaryOrder(a);
                return order == null ? Replied(false, "No such order.") : Replied(true, "", new JObject { ["orderHistory"] = order.Data.Get("history") ?? new JArray() });
            },
            ["teltenexapi/nlsubmitnote"] = a =>
            {
                var order = NotaryOrder(a);
                if (order == null) return Replied(false, "No such order.");
                ((JArray)(order.Data.Get("history") ?? (order.Data["history"] = new JArray()))).Add(new JObject { ["createdDateTime"] = DateTime.Now.ToString("s"), ["order_note"] = a.S("Notes"), ["isDocument"] = false, ["order_id"] = a.S("OrderID") });
                Store.Save(order);
                return Replied(true);
            },
            ["teltenexapi/nlcancelsigningorder"] = a => { var order = NotaryOrder(a); if (order == null) return Replied(false, "No such order."); order.Data["OrderStatus"] = "Cancelled"; Store.Save(order); return Replied(true); },
            ["teltenexapi/nlupdateorder"] = a =>
            {
                var order = NotaryOrder(a);
                if (order == null) return Replied(false, "No such order.");
                order.Data["OrderStatus"] = "Updated";
                order.Data["signingAddress"] = a.S("signingAddress");
                Store.Save(order);
                return Replied(true);
            },

            // NextDeal: digital documents for the file's buyers and sellers
            ["client/nextdeal/digitaldocs/getdoctypesforaclient"] = a => PartnerList("NextDeal", "DocTypes", new JObject()),
            ["client/nextdeal/digitaldocs/getorders"] = a => Replied(true, "", new JObject { ["orders"] = Rows(Store.Where("nextdealorders", o => o.Num("CCMasterID") == a.L("CCMasterID") && o.Num("ClientID") == a.I("ClientID") && o.Is("partner", a.S("partner")))) }),
            ["client/nextdeal/digitaldocs/senddigitaldocs"] = a =>
            {
                if (TelteNex.File(a.L("CCMasterID")) == null) return new JObject { ["hasErrors"] = true, ["errorDescription"] = "The file is not in the back end." };
                var order = a.S("orderID") == "" ? null : Store.Where("nextdealorders", o => o.Is("orderID", a.S("orderID"))).FirstOrDefault();
                if (order == null)
                {
                    order = Store.Add("nextdealorders", "ID", new JObject { ["CCMasterID"] = a.L("CCMasterID"), ["ClientID"] = a.I("ClientID"), ["partner"] = a.S("partner"), ["CreatedDateTime"] = DateTime.Now });
                    order.Data["orderID"] = "ND-" + order.Key;
                    order.Data["NextDealURI"] = "";
                }
                order.Data["orderStatus"] = a.S("updateOrSubmit") == "Update" ? "Updated" : "Submitted";
                order.Data["Request"] = Body(a).ToString(Newtonsoft.Json.Formatting.None);
                Store.Save(order);
                return new JObject { ["hasErrors"] = false, ["errorDescription"] = "", ["orderID"] = order.Data.Str("orderID"), ["nextDealURL"] = "" };
            },

            // Ernst: jurisdictions and questions by state, then the rates (Ernst's XML answer, by state)
            ["ernst/getjurisdiction"] = a => Replied(true, "", new JObject { ["Indexes"] = Keyed("Ernst", "Jurisdictions", a.S("State")) }),
            ["ernst/getquestions"] = a => Replied(true, "", new JObject { ["questions"] = Keyed("Ernst", "Questions", a.S("State")) }),
            ["ernst/getrates"] = a =>
            {
                var file = TelteNex.File(a.I("ClientID"), a.S("fileNo"));
                var state = file == null ? "" : StoredFileProperty(long.Parse(file.Key)).Str("PROPSTATE");
                var rates = Keyed("Ernst", "Rates", state) as JValue;
                return rates == null ? Replied(false, "Ernst has no rates for " + (state == "" ? "the file's state" : state) + ".") : Replied(true, "", new JObject { ["xmlResponse"] = rates });
            },

            // Fidelity ePay: the premiums the agent's files owe, paid from one of its banks
            ["fidelity/escrowtrax/getjacketagents"] = a => Replied(true, "", new JObject { ["agents"] = Keyed("Fidelity", "Agents", a.S("state")) }),
            ["fidelity/epay/getbanksforepay"] = a => Replied(true, "", new JObject { ["banks"] = Keyed("Fidelity", "EPayBanks", a.S("agentNumber")) }),
            ["fidelity/epay/getfilebalancesforepay"] = a =>
            {
                var paid = Store.All("epayments").Select(p => p.Data.Str("FileNumber")).ToList();
                return Replied(true, "", new JObject { ["fileInfo"] = new JArray(Keyed("Fidelity", "EPayFiles", a.S("agentNumber")).OfType<JObject>().Where(f => !paid.Contains(f.Str("FileNumber")))) });
            },
            ["fidelity/epay/paythroughepay"] = a =>
            {
                var paid = new JArray();
                foreach (var f in (a["FileAllocations"] as JArray ?? new JArray()).OfType<JObject>())
                {
                    var row = Store.Add("epayments", "id", new JObject { ["ClientID"] = a.I("ClientID"), ["FileNumber"] = f.Str("FileNumber"), ["FileAmount"] = f.Get("FileAmount"), ["BankToken"] = a.S("BankToken"), ["emailAddress"] = a.S("emailAddress"), ["Paid"] = DateTime.Now });
                    row.Data["ConfirmationCode"] = "EPAY-" + row.Key;
                    row.Data["Status"] = "Paid";
                    Store.Save(row);
                    paid.Add(new JObject { ["FileNumber"] = f.Str("FileNumber"), ["FileAmount"] = f.Get("FileAmount"), ["ConfirmationCode"] = row.Data.Str("ConfirmationCode"), ["Status"] = "Paid" });
                }
                return Replied(true, "", new JObject { ["respFileList"] = paid });
            },
        };
    }
}
