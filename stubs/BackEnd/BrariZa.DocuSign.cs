// Part of the plain stand-in for the product's back end: DocuSign's envelope routes (010's DocuSign form).
//   DocuSign/CreateOrder           an envelope of the documents and signers sent for a file in the back end,
//       filed with Nexsys's orders (remotesignings, Partner DocuSign, OrderID DS-<ID>, status Sent); it is
//       listed by RemoteSigning/GetOrders with partner=DocuSign
//   DocuSign/GetCompletedPackage   the documents sent, once a person has set the order's OrderStatus to
//       Completed (the signing is DocuSign's own: the stand-in signs nothing)
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        private static readonly Dictionary<string, Func<Args, JToken>> DocuSignRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["docusign/createorder"] = a =>
            {
                if (TelteNex.File(a.L("ccMasterID")) == null) return Done(false, "The file is not in the back end.");
                var docs = a["docs"] as JArray ?? new JArray();
                var signers = a["signers"] as JArray ?? new JArray();
                if (docs.Count == 0 || signers.Count == 0) return Done(false, "An envelope needs at least one document and one signer.");
                var row = Store.Add("remotesignings", "ID", new JObject
                {
                    ["Partner"] = "DocuSign", ["CCMasterID"] = a.L("ccMasterID"), ["ClientID"] = a.I("ClientID"), ["AccountID"] = a.S("AccountID"),
                    ["OrderStatus"] = "Sent", ["CreatedBy"] = a.S("emailAddress"), ["ModifiedDateTime"] = DateTime.Now, ["lkpPartner"] = 0,
                    ["Documents"] = docs, ["Signers"] = signers
                });
                row.Data["OrderID"] = "DS-" + row.Key;
                Store.Save(row);
                var answer = (JObject)Done(true);
                answer["orderId"] = row.Data["OrderID"];
                return answer;
            },
            ["docusign/getcompletedpackage"] = a =>
            {
                var order = Signing(a.S("orderID"));
                if (order == null) return Done(false, "No such order.");
                if (!order.Data.Is("OrderStatus", "Completed")) return Done(false, "DocuSign has not completed this envelope.");
                var answer = (JObject)Done(true);
                answer["docs"] = SigningList(order, "Documents");
                return answer;
            },
        };
    }
}
