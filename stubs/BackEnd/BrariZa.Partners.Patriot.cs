// Part of the plain stand-in for the product's back end: the Patriot (SDN) search partners' routes.
// A search asked for is filed (patriotsearches) with an order number and listed by the partner's
// orders route; the result documents are the partner's, so none come back here (a file's documents
// of type "Patriot Search" are listed). JALROVIO's offices and underwriters for the search are its
// Offices list a person puts in the store (partnerlists, keyed by state: { "offices": {id: name},
// "underWriters": {code: name} }). Fidelity's sign-in and issuing agents are its CPL routes.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        private static JObject PatriotSearch(Args a, string partner, string user, JObject request)
        {
            var clientId = a.I("ClientID");
            if (clientId == 0 || TelteNex.File(a.L("CCMasterID")) == null) return null;
            var n = Store.NextId("patriotsearches");
            return Store.Add("patriotsearches", "id", new JObject
            {
                ["CCMasterID"] = a.L("CCMasterID"), ["ClientID"] = clientId, ["Partner"] = partner, ["CreatedBy"] = user,
                ["CreatedDateTime"] = DateTime.Now, ["OrderNumber"] = partner.ToUpperInvariant().Substring(0, 3) + "-" + n, ["Request"] = request.ToString(Newtonsoft.Json.Formatting.None)
            }).Data;
        }

        private static readonly Dictionary<string, Func<Args, JToken>> PatriotRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["user/patriotsearch/getpatriotsearchordersbypartner"] = a => Rows(Store.Where("patriotsearches", o => o.Num("CCMasterID") == a.L("CCMasterID") && o.Num("ClientID") == a.I("clientID") && o.Is("Partner", a.S("Partner")))),
            ["patriotsearch/getpatriotdocuments"] = a => Rows(Store.Where("documents", d => d.Num("CCMasterId") == a.L("CCMasterID") && d.Num("ClientID") == a.I("clientID") && d.Is("DocType", "Patriot Search"))),

            // Fidelity: the search for the issuing agent picked
            ["fidelity/cpljacket/getpatriotsearch"] = a =>
            {
                var search = PatriotSearch(a, "Fidelity", a.S("emailAddress"), new JObject { ["agentNumber"] = a.S("agentNumber") });
                return new JObject { ["success"] = search != null, ["ErrorMessage"] = search == null ? "The file is not in the back end." : "", ["robj"] = new JObject() };
            },

            // JALROVIO: offices and underwriters, then the SDN search of the parties picked
            ["jalrovio/cpljacket/jalroviogetoffices"] = a =>
            {
                var lists = Keyed("JALROVIO", "Offices", a.S("PropState")) as JObject ?? new JObject();
                return new JObject { ["success"] = true, ["ErrorMessage"] = "", ["offices"] = lists["offices"] ?? new JObject(), ["underWriters"] = lists["underWriters"] ?? new JObject() };
            },
            ["jalrovio/sdnsearch/jalroviogetsdnsearch"] = a =>
            {
                var search = PatriotSearch(a, "JALROVIO", a.S("emailAddress"), Body(a));
                return new JObject { ["success"] = search != null, ["ErrorMessage"] = search == null ? "The file is not in the back end." : "", ["orderId"] = search == null ? "" : search.Str("OrderNumber") };
            },
        };
    }
}
