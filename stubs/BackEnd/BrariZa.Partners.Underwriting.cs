// Part of the plain stand-in for the product's back end: JALROVIO's underwriting review requests
// (UWR, from JALROVIOCplJackets through the FATICUWR form). The form's lists (approvers,
// endorsements, policy and document types) are JALROVIO's UWBLists a person puts in the store, by
// state; a request sent is filed (uwrequests) with a request id and the status "Submitted", is the
// file's request after, and a refresh answers the status stored (a person may edit RequestStatus).
// The underwriter's documents are its own, so none come back.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        private static Row UnderwritingRequest(Args a)
        {
            return Store.Where("uwrequests", r => r.Num("ccMasterID") == a.L("ccMasterID") && r.Num("ClientID") == a.I("ClientID")).LastOrDefault();
        }

        private static readonly Dictionary<string, Func<Args, JToken>> UnderwritingRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["remittance/getuwblistitemdata"] = a =>
                AnsweredWith(Keyed("JALROVIO", "UWBLists", a.S("stateCode")), new string[0], new[] { "approvers", "endorsements", "policyTypes", "documentTypes" }),
            ["remittance/submituwbrequest"] = a =>
            {
                if (TelteNex.File(a.L("ccMasterID")) == null) return new JObject { ["success"] = false, ["ErrorMessage"] = "The file " + a.S("fileNo") + " is not in the back end." };
                var request = Store.Add("uwrequests", "ID", new JObject
                {
                    ["ClientID"] = a.I("clientID"), ["ccMasterID"] = a.L("ccMasterID"), ["RequestName"] = a.S("requestName"), ["CreatedBy"] = a.S("emailAddress"),
                    ["CreatedDateTime"] = DateTime.Now, ["RequestStatus"] = "Submitted", ["RequestContent"] = Body(a).ToString(Newtonsoft.Json.Formatting.None)
                });
                request.Data["RequestID"] = "UWR-" + request.Key;
                Store.Save(request);
                return new JObject { ["success"] = true, ["ErrorMessage"] = "", ["orderId"] = "UWR-" + request.Key };
            },
            ["remittance/getuwrrequest"] = a => (JToken)UnderwritingRequest(a)?.Data ?? JValue.CreateNull(),
            ["remittance/uwrgetdocuments"] = a => new JArray(),
            ["remittance/uwrrefreshstatus"] = a =>
            {
                var request = UnderwritingRequest(a);
                return request == null || !request.Data.Is("RequestID", a.S("requestID"))
                    ? new JObject { ["success"] = false, ["ErrorMessage"] = "No underwriting request " + a.S("requestID") + " for this file." }
                    : new JObject { ["success"] = true, ["ErrorMessage"] = "", ["text"] = request.Data.Str("RequestStatus"), ["documents"] = new JArray() };
            },
        };
    }
}
