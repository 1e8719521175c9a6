// Part of the plain stand-in for the product's back end: each CPL and jacket partner's routes, answered as
// BrariZa.CplJackets.cs says (partner accounts and lists from the store, orders filed with their number,
// status and document). One table per partner family; keys in lower case.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        /// <summary>Files an order when the user's credentials sign in; fill writes the order into the answer.</summary>
        private static JToken Issue(Args a, string partner, JObject ok, string kind, string product, Action<JObject, JObject> fill, string number = null, JObject extra = null)
        {
            var refused = SignedOut(a, partner);
            if (refused != null) return Failed(ok, refused);
            var order = Order(a, partner, kind, product, number, extra);
            var answer = (JObject)ok.DeepClone();
            fill(answer, order);
            return answer;
        }

        /// <summary>Voids (or sets another status on) the partner's order of that number or id.</summary>
        private static JToken Voided(Args a, string partner, JObject ok, string number, string status = "Void")
        {
            var refused = SignedOut(a, partner) ?? (SetOrderStatus(partner, number, status) ? null : partner + ": there is no open order " + number + ".");
            return refused == null ? ok.DeepClone() : Failed(ok, refused);
        }

        private static string Token() { return Guid.NewGuid().ToString("N"); }

        // ---- StartCplJackets: the partners' sign-in checks and the client's choice of GarbeTix form ----

        private static readonly Dictionary<string, Func<Args, JToken>> CplSignIn = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["client/cpljacket/firstnational/validatecredentials"] = a => SignedOut(a, "FirstNational") == null ? "Successful Login" : "Unsuccessful Login",
            ["client/cpljacket/catic/getauthcookie"] = a => SignedOut(a, "CATIC") == null ? Token() : "",
            ["client/cpljacket/pribetor/getpribetoraccesstoken"] = a =>
            {
                var refused = SignedOut(a, "PRIBETOR");
                return new JObject { ["hasErrors"] = refused != null, ["errorDescription"] = refused ?? "", ["accessToken"] = refused == null ? Token() : "" };
            },
            ["client/cpljacket/investors/authentication"] = a =>
            {
                var answer = Listed("Client/CPLJacket/Investors/Authentication", a, "Investors", With(NoErrors, "invTitleAvailableIssuingOfficeList", "lInvTitleSettlementProviderList", "lTalveRiaAvailableunderwriterList"));
                answer["authenticationToken"] = (bool)answer["hasErrors"] ? "" : Token();
                return answer;
            },
            ["client/cpljacket/alliantnational/validatealliantnationalcredentials"] = a => { var refused = SignedOut(a, "AlliantNational"); return Done(refused == null, refused); },
            ["client/cpljacket/shownewgarbetixcpljacketforclient"] = a => { var v = Setting("clientsettings", a.I("ClientID"), "ShowNewGarbeTixCPLJacket"); return v.Type == JTokenType.Boolean && (bool)v; },
        };

        // ---- TRGC (partner TRGCCPLJacket) ----

        private static readonly Dictionary<string, Func<Args, JToken>> TrgcLists = Lists(
            "TRGCCPLJacket", With(NoErrors, "CPLAgent", "JacketAgent"), "TRGC/GetTRGCInitialValues",
            "TRGCCPLJacket", With(NoErrors, "nameValues"), "TRGC/PolicyJacket/TRGCGetPolicyDetails");

        private static readonly Dictionary<string, Func<Args, JToken>> Trgc = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["trgc/cpl/trgccplrequest"] = a => Issue(a, "TRGCCPLJacket", NoErrors, "CPL", a.S("CPLTemplateCode"), (r, o) => TrgcDocument(r, o, "LetterID", a.B("useCPLAddress")),
                null, new JObject { ["UseCPLAddress"] = a.B("useCPLAddress") }),
            // A revision: the letter's order is marked Revised and a new one issued under its number.
            ["trgc/cpl/trgcupdatecplrequest"] = a =>
            {
                var old = Store.Where("cplorders", o => o.Is("Partner", "TRGCCPLJacket") && o.Is("Number", a.S("cplLetterID")) && !o.Is("Status", "Revised")).LastOrDefault();
                if (old == null) return Failed(NoErrors, "TRGC: there is no letter " + a.S("cplLetterID") + ".");
                var useCplAddress = old.Data.Is("UseCPLAddress", true);
                var answer = Issue(a, "TRGCCPLJacket", NoErrors, "CPL", old.Data.Str("Product"), (r, o) => TrgcDocument(r, o, "LetterID", useCplAddress), a.S("cplLetterID"), new JObject { ["UseCPLAddress"] = useCplAddress });
                if (!(bool)answer["hasErrors"]) { old.Data["Status"] = "Revised"; Store.Save(old); }
                return answer;
            },
            ["trgc/policyjacket/trgcgetpolicy"] = a => Issue(a, "TRGCCPLJacket", NoErrors, "Jacket", a.S("PolicyTemplateID"), (r, o) => TrgcDocument(r, o, "PolicyNumber", null)),
            ["trgc/policyjacket/trgcvoidpolicyrequest"] = a =>
            {
                var answer = (JObject)Voided(a, "TRGCCPLJacket", NoErrors, a.S("policyNumber"));
                answer["PolicyNumber"] = a.S("policyNumber");
                answer["VoidStatus"] = (bool)answer["hasErrors"] ? "" : "Voided";
                answer["ErrorDesc"] = answer["errorDescription"];
                return answer;
            },
        };

        private static void TrgcDocument(JObject answer, JObject order, string numberMember, bool? useCplAddress)
        {
            answer[numberMember] = order["Number"];
            answer["CorrelationID"] = order["Id"].ToString();
            answer["DocumentName"] = order["Number"];
            answer["FileExtension"] = "pdf";
            answer["bytesReturned"] = order["Content"];
            if (useCplAddress.HasValue) answer["useCPLAddress"] = useCplAddress.Value;
        }

        // ---- WFG (partner WFGTitleSearch) ----

        private static readonly Dictionary<string, Func<Args, JToken>> WfgLists = Lists(
            "WFGTitleSearch", WfgOk, "Client/CPLJacket/WFG/WFGGetAgencies",
            "WFGTitleSearch", WfgOk, "Client/CPLJacket/WFG/WFGGetAgentStates",
            "WFGTitleSearch", WfgOk, "Client/CPLJacket/WFG/WFGCPLGetMortgageClauses",
            "WFGTitleSearch", WfgOk, "Client/CPLJacket/WFG/WFGGetAgentLetterTypes",
            "WFGTitleSearch", WfgOk, "Client/CPLJacket/WFG/WFGCPLGetAprAtty",
            "WFGTitleSearch", WfgOk, "Client/CPLJacket/WFG/WFGJacketGetInsuredClauses",
            "WFGTitleSearch", WfgOk, "Client/CPLJacket/WFG/WFGJacketGetUIMetaData",
            "WFGTitleSearch", WfgOk, "Client/CPLJacket/WFG/WFGJacketGetStatisticalCodes",
            "WFGTitleSearch", WfgOk, "Client/CPLJacket/WFG/WFGJacketGetPropertyTypes",
            "WFGTitleSearch", WfgOk, "Client/CPLJacket/WFG/WFGJacketGetEndorsements");

        private static readonly JObject WfgDone = new JObject { ["HasErrors"] = false, ["ErrorDescription"] = "" };

        private static readonly Dictionary<string, Func<Args, JToken>> Wfg = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["client/cpljacket/wfg/wfgcreatecpl"] = a => Issue(a, "WFGTitleSearch", WfgDone, "CPL", a.S("letterTypeName"), (r, o) =>
            {
                r["CplBytes"] = o["Content"]; r["CplType"] = a.S("letterTypeName"); r["CplDocumentName"] = o.Str("Number") + ".pdf"; r["CplNumber"] = o["Number"];
            }),
            ["client/cpljacket/wfg/wfgcreatejacket"] = a => Issue(a, "WFGTitleSearch", WfgDone, "Jacket", a.S("LetterTypeName"), (r, o) =>
            {
                r["JacketBytes"] = o["Content"]; r["JacketType"] = a.S("LetterTypeName"); r["JacketDocumentName"] = o.Str("Number") + ".pdf"; r["JacketNumber"] = o["Number"];
            }),
        };

        // ---- Sytato (partner SytatoCPLJacket) ----

        private static readonly Dictionary<string, Func<Args, JToken>> SytatoLists = Lists(
            "SytatoCPLJacket", With(Success, "settlementAgencyList"), "Sytato/CPLJacket/GetAllSettlementAgencies",
            "SytatoCPLJacket", With(Success, "lAgency"), "Sytato/CPLJacket/GetAllMetadataByAgencyID",
            "SytatoCPLJacket", With(Success, "lSuccessorLanguageList"), "Sytato/CPLJacket/GetSuccessorLanguageList",
            "SytatoCPLJacket", With(Success, "sytatoApprovedAttorneyList"), "Sytato/CPLJacket/GetSearchdataForApprovedAttorney",
            "SytatoCPLJacket", With(new JObject { ["hasErrors"] = false, ["errorMessage"] = "" }, "sytatoSecondaryAgencyList"), "Sytato/CPLJacket/GetSearchdataForSecondaryAgency",
            "SytatoCPLJacket", With(new JObject { ["hasErrors"] = false, ["errorMessage"] = "" }, "sytatoSecondaryAgencyList"), "Sytato/CPLJacket/GetSearchdataForSettlementCompany");

        private static readonly JObject SytatoOk = new JObject { ["success"] = true, ["errorMessage"] = "" };

        private static readonly Dictionary<string, Func<Args, JToken>> Sytato = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            // A revision (productActionStr "Revise") marks the order it names Revised and issues a new one.
            ["sytato/cpljacket/cplissueorrevise"] = a => Issue(a, "SytatoCPLJacket", SytatoOk, "CPL", a.S("cplFormStr"), (r, o) =>
            {
                SytatoDocument(r, o);
                if (a.S("productActionStr") == "Revise") SetOrderStatus("SytatoCPLJacket", First(a, "cplOrderID", "orderID"), "Revised");
            }),
            ["sytato/cpljacket/jacketissueorrevise"] = a => Issue(a, "SytatoCPLJacket", SytatoOk, a.S("jacketFormName") == "Commitment" ? "Commitment" : "Jacket", a.S("jacketFormName"), (r, o) =>
            {
                SytatoDocument(r, o);
                r["policyNumber"] = o["Number"];
            }),
            // A void of the order of that number: Sytato's answer carries its comment.
            ["sytato/cpljacket/cpljacketvoid"] = a =>
            {
                var refused = SignedOut(a, "SytatoCPLJacket") ?? (SetOrderStatus("SytatoCPLJacket", a.S("orderNumber"), "Void") ? null : "Sytato: there is no open order " + a.S("orderNumber") + ".");
                return new JObject { ["success"] = refused == null, ["errorDescription"] = refused ?? "",
                    ["commentFromSytatoAfterVoid"] = refused == null ? a.S("productType") + " " + a.S("orderNumber") + " voided (" + a.S("voidReason") + ")." : "" };
            },
            // A jacket's revision: the jacket of that order number marked Revised and issued again as a new order.
            ["sytato/cpljacket/jacketendorsementrevise"] = a =>
            {
                var old = Store.Where("cplorders", o => o.Is("Partner", "SytatoCPLJacket") && o.Is("Number", a.S("OrderNumber")) && o.Is("Status", "Issued")).LastOrDefault();
                if (old == null) return Failed(SytatoOk, "Sytato: there is no open jacket " + a.S("OrderNumber") + ".");
                return Issue(a, "SytatoCPLJacket", SytatoOk, old.Data.Str("Kind"), old.Data.Str("Product"), (r, o) =>
                {
                    SytatoDocument(r, o);
                    r["policyNumber"] = o["Number"];
                    SetOrderStatus("SytatoCPLJacket", old.Data.Str("Number"), "Revised");
                });
            },
            // What the form sent for a CPL or jacket, kept with its tblCPLJacket row.
            ["cpljacket/addrequestdata"] = a => { Store.Add("cplrequestdata", "id", (JObject)((JObject)a["$body"] ?? new JObject()).DeepClone()); return Done(true); },
        };

        private static void SytatoDocument(JObject answer, JObject order)
        {
            answer["FileName"] = (order.Is("Kind", "CPL") ? "CPL_" : "") + order.Str("Number");
            answer["FileType"] = "pdf";
            answer["EncodeType"] = "base64";
            answer["DocumentIdentifier"] = order["Id"].ToString();
            answer["bytesReturned"] = order["Content"];
            answer["orderID"] = order["Id"].ToString();
            answer["orderNumber"] = order["Number"];
            answer["xml"] = "";
        }

        // ---- AmTrust (partner Amtrust): bare lists (its transaction and property types are the title
        // search's, BrariZa.Partners.Title.cs) ----

        private static readonly Dictionary<string, Func<Args, JToken>> AmTrustLists = Lists(
            "Amtrust", null, "Underwriter/Amtrust/CPL/GetLenders",
            "Amtrust", null, "Underwriter/Amtrust/CPL/GetLetterTypes",
            "Amtrust", null, "Underwriter/Amtrust/CPL/GetCPLAdditionalFields",
            "Amtrust", null, "Underwriter/Amtrust/Jacket/GetPolicyTypes",
            "Amtrust", null, "Underwriter/Amtrust/Jacket/GetEndorsements");

        private static JObject AmTrustOk { get { return new JObject { ["success"] = true, ["errorMessage"] = "" }; } }

        private static readonly Dictionary<string, Func<Args, JToken>> AmTrust = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["underwriter/amtrust/cpl/getcpl"] = a => Issue(a, "Amtrust", AmTrustOk, "CPL", NameOf("Amtrust", "GetLetterTypes", null, a.S("letterTypeID")), (r, o) =>
            {
                r["Id"] = o["Id"].ToString(); r["FileId"] = o.Str("FileNo"); r["ReferenceNumber"] = o["Number"]; r["Name"] = o["Product"];
                r["ExpirationDate"] = DateTime.Today.AddDays(90); r["ContentType"] = "application/pdf"; r["Content"] = o["Content"];
                r["ContentSize"] = Convert.FromBase64String(o.Str("Content")).Length;
            }),
            // The owner's policy, and the loan policy when simultaneous (or alone): one jacket each.
            ["underwriter/amtrust/policyjacket/getpolicyjacket"] = a =>
            {
                var refused = SignedOut(a, "Amtrust");
                if (refused != null) return Failed(AmTrustOk, refused);
                var policies = new[] { a.S("ownersPolicyValue"), a.B("isSimultaneous") || a.S("ownersPolicyValue") == "" ? a.S("loanPolicyValue") : "" }.Where(p => p != "");
                var answer = AmTrustOk;
                answer["policyJackets"] = new JArray(policies.Select(p => Order(a, "Amtrust", "Jacket", NameOf("Amtrust", "GetPolicyTypes", null, p, "Value", "Text"))).Select(o => new JObject
                {
                    ["Id"] = o["Id"].ToString(), ["FileId"] = o["Id"].ToString(), ["Name"] = o["Product"], ["PolicyNumber"] = o["Number"], ["FileName"] = o.Str("Number") + ".pdf",
                    ["ContentType"] = "application/pdf", ["ContentSize"] = Convert.FromBase64String(o.Str("Content")).Length, ["Content"] = o["Content"]
                }));
                return answer;
            },
            ["underwriter/amtrust/cpl/cancelamtrustcpl"] = a =>
            {
                var done = SignedOut(a, "Amtrust") == null && SetOrderStatus("Amtrust", a.S("OrderID"), "Void");
                return new JObject { ["Id"] = a.S("OrderID"), ["FileId"] = "", ["ClosingStatus"] = done ? "CplCanceled" : "" };
            },
            ["underwriter/amtrust/policyjacket/cancelamtrustjacket"] = a =>
            {
                var done = SignedOut(a, "Amtrust") == null && SetOrderStatus("Amtrust", a.S("OrderID"), "Void");
                return new JObject { ["Id"] = a.S("OrderID"), ["FileId"] = "", ["PolicyStatus"] = done ? "VoidRequested" : "" };
            },
        };

        // ---- Fidelity (partner Fidelity) ----

        private static readonly Dictionary<string, Func<Args, JToken>> FidelityLists = Lists(
            "Fidelity", null, "Fidelity/CPLJacket/getFidelityCPLAgentList",
            "Fidelity", null, "Fidelity/CPLJacket/getFidelityCPLApprovedAttorneyList",
            "Fidelity", null, "Fidelity/CPLJacket/getFidelityCPLSettlementAgentList",
            "Fidelity", With(Success, "agents"), "Fidelity/CPLJacket/GetJacketAgents",
            "Fidelity", With(Success, "cplJacketTypes"), "Fidelity/CPLJacket/GetCPLTypes",
            "Fidelity", With(Success, "cplJacketTypes"), "Fidelity/CPLJacket/GetJacketTypes",
            "Fidelity", With(Success, "formFields", "lenderClauses", "LastSubmittedFormFields"), "Fidelity/CPLJacket/GetCPLFormFields",
            "Fidelity", With(Success, "endorsements", "formFields", "otherFees", "checks"), "Fidelity/CPLJacket/getJacketOptions");

        private static readonly Dictionary<string, Func<Args, JToken>> Fidelity = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            // The vendor's own token (the back end's, not the user's).
            ["fidelity/getvendortoken"] = a => Token(),
            ["fidelity/cpljacket/gettoken"] = a =>
            {
                var refused = SignedOut(a, "Fidelity");
                var answer = refused == null ? (JObject)Success.DeepClone() : Failed(Success, refused);
                answer["user_token"] = refused == null ? Token() : "";
                answer["token_type"] = "Bearer";
                answer["username"] = refused == null ? Store.Where("collabcredentials", c => c.Is("UserID", a.S("emailAddress")) && c.Is("CollabAgentName", "Fidelity")).Select(c => c.Data.Str("CollabUserName")).FirstOrDefault() ?? a.S("emailAddress") : "";
                answer["approvedAttorneyAllowed"] = refused == null;
                return answer;
            },
            // Each letter is its own order; its DocumentId (an Integer in the answer) is the order's id.
            ["fidelity/cpljacket/createcpl"] = a => Issue(a, "Fidelity", Success, "CPL", a.S("CPLType"), (r, o) =>
            {
                RecipientType type;
                r["cpl"] = new JArray(new JObject
                {
                    ["content"] = o["Content"], ["DocumentId"] = o["Id"], ["Name"] = "CPL_" + o.Str("Number") + ".pdf",
                    ["RecipientType"] = (int)(Enum.TryParse(a.S("RecipientTypes"), true, out type) ? type : RecipientType.Lender)
                });
            }, Store.NextId("cplorders").ToString()),
            // FidelityJackets' Submit: the jacket of the form picked, one policy.
            ["fidelity/cpljacket/createjacket"] = a =>
            {
                var data = a["requestData"] as JObject ?? new JObject();
                var policy = (data["policies"] as JArray ?? new JArray()).OfType<JObject>().FirstOrDefault() ?? new JObject();
                var form = policy["form"] as JObject ?? new JObject();
                return Issue(a, "Fidelity", Success, "Jacket", form.Str("formName"), (r, o) =>
                {
                    r["content"] = o["Content"]; r["jacketId"] = o["Id"].ToString(); r["selectAgentName"] = data["selectAgentName"];
                    // The policy type's name as the agent's underwriter options list it ("Lender Policy" for "L").
                    r["policies"] = new JArray(new JObject
                    {
                        ["policyNumber"] = o["Number"], ["policyType"] = NameOf("Fidelity", "GetUnderwriterOptions", "policyTypes", policy.Str("policyType"), "policyTypeCode", "description"),
                        ["effectiveDate"] = policy["effectiveDate"], ["calculatedPremium"] = policy["grossPremium"]
                    });
                });
            },
            ["fidelity/cpljacket/voidcpl"] = a => Voided(a, "Fidelity", Success, a.S("documentID")),
            ["fidelity/cpljacket/voidjacket"] = a => Voided(a, "Fidelity", Success, a.S("policyNumber")),
            // An agent's underwriter options, or (with an endorsement code) the endorsement's liability fields (the
            // options' "liabilityFields" of that endorsement code), a bare list.
            ["fidelity/cpljacket/getunderwriteroptions"] = a => a.Has("endorsementCode")
                ? Matching((RouteList("Fidelity", "GetUnderwriterOptions") as JObject ?? new JObject())["liabilityFields"] ?? new JArray(), a)
                : Listed("Fidelity/CPLJacket/GetUnderwriterOptions", a, "Fidelity", With(Success, "counties", "policyTypes", "propertyTypes")),
            // Documents sent for a policy (remittance) and the list of them.
            ["fidelity/cpljacket/uploadpolicydocument"] = a =>
            {
                var refused = SignedOut(a, "Fidelity");
                if (refused != null) return Done(false, refused);
                var body = (JObject)((JObject)a["$body"] ?? new JObject()).DeepClone();
                Store.Add("fidelitypolicydocuments", "id", body);
                return Done(true);
            },
            ["fidelity/cpljacket/getpolicyuploaddocuments"] = a =>
            {
                var answer = (JObject)Success.DeepClone();
                answer["docs"] = new JArray(Store.Where("fidelitypolicydocuments", d => d.Is("PolicyNumber", a.S("PolicyNumber")))
                    .Select(d => new JObject { ["Name"] = First(d.Data, "documentName", "DocumentName", "fileName", "FileName"), ["Value"] = First(d.Data, "documentType", "DocumentType", "docType"), ["Type"] = d.Data.Str("id") }));
                return answer;
            },
        };

        private static string First(JObject o, params string[] names)
        {
            return names.Select(o.Str).FirstOrDefault(v => v != "") ?? "";
        }

        private enum RecipientType { Buyer = 2, Seller = 3, Lender = 4 }

        // ---- Old Republic (partner OldRepublicCPLJacket) ----

        private static readonly Dictionary<string, Func<Args, JToken>> OldRepublicLists = Lists(
            "OldRepublicCPLJacket", With(Success, "cplBranchesList", "closingAttorneysList", "letterTypes"), "Client/CPLJacket/OldRepublic/OldRepublicGetCPLBranches",
            "OldRepublicCPLJacket", With(Success, "jacketTypesList", "policyTypes"), "Client/CPLJacket/OldRepublic/OldRepublicJacketInitalize",
            "OldRepublicCPLJacket", With(Success, "feesandtaxes", "endorsements"), "Client/CPLJacket/OldRepublic/OldRepublicGetEndorsementsandTaxes");

        private static readonly Dictionary<string, Func<Args, JToken>> OldRepublic = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["client/cpljacket/oldrepublic/oldrepublicgetcpl"] = a => Issue(a, "OldRepublicCPLJacket", Success, "CPL", a.S("cplType"), (r, o) =>
            {
                r["cplDocumentName"] = "CPL_" + o.Str("Number") + ".pdf"; r["cplBytes"] = o["Content"]; r["cplPolicyNumber"] = o["Number"];
            }),
            ["client/cpljacket/oldrepublic/oldrepubliccplvoid"] = a =>
            {
                var answer = (JObject)Voided(a, "OldRepublicCPLJacket", Success, a.S("orderID"));
                if ((bool)answer["success"]) answer["ErrorMessage"] = "CPL " + a.S("orderID") + " voided.";
                return answer;
            },
            ["client/cpljacket/oldrepublic/oldrepublicjacketvoid"] = a => Voided(a, "OldRepublicCPLJacket", Success, a.S("policyID")),
            // FidelityJackets' Old Republic Get Jacket: the owner's and/or loan jacket of the policy type, its id the policy's key.
            ["client/cpljacket/oldrepublic/oldrepublicgetjacket"] = a =>
            {
                var refused = SignedOut(a, "OldRepublicCPLJacket");
                if (refused != null) return Failed(Success, refused);
                var answer = Success;
                var type = a.S("policyType").ToLowerInvariant();
                var sides = new[] { type.Contains("owner") || type == "simultaneous" ? "ownerPolicy" : null, type == "owner" || type == "owners" ? null : "loanPolicy" };
                answer["jackets"] = new JArray(sides.Where(side => side != null && a[side] is JObject).Select(side =>
                {
                    var policy = (JObject)a[side];
                    var o = Order(a, "OldRepublicCPLJacket", "Jacket", policy.Str("Description"));
                    return new JObject
                    {
                        ["policynumber"] = o["Number"], ["policytype"] = policy.Str("PolicyType") != "" ? policy["PolicyType"] : side == "ownerPolicy" ? 0 : 1,
                        ["documentname"] = o.Str("DocumentName") + ".pdf", ["docBase64"] = o["Content"], ["policyPK"] = o["Id"], ["productPrefix"] = policy.Str("Description"), ["productSuffix"] = ""
                    };
                }));
                return answer;
            },
        };
    }
}
