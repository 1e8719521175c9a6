// Part of the plain stand-in for the product's back end: the routes of the partners that 010's general
// CplJackets form orders from (First National, CATIC, Westcor, PRIBETOR/NCTI, Investors, Alliant National,
// The Fund, GarbeTix's older orders), answered as BrariZa.CplJackets.cs says.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        private static readonly Dictionary<string, Func<Args, JToken>> GeneralLists = Lists(
            "FirstNational", With(new JObject { ["errorCode"] = "", ["Errors"] = "" }, "BranchOfficeCodeList", "LetterTypeeCodeList", "PolicyTypeCodeList"), "Client/CPLJacket/FirstNational/getFNTIPreRequisites",
            "CATIC", null, "Client/CPLJacket/CATIC/GetAvailableCPLTypes",
            "CATIC", null, "Client/CPLJacket/CATIC/GetCATICAvailableJacketTypes",
            "CATIC", null, "Client/CPLJacket/CATIC/GetAllPropertyTypes",
            "CATIC", null, "Client/CPLJacket/CATIC/GetCoverageTypes",
            "CATIC", null, "Client/CPLJacket/CATIC/GetAllVoidReasons",
            "WestcorTitleSearch", null, "Client/CPLJacket/Westcor/getJacketTypes",
            "WestcorTitleSearch", null, "Client/CPLJacket/Westcor/getCPLTypes",
            "PRIBETOR", With(NoErrors, "branchAgencyList"), "Client/CPLJacket/PRIBETOR/GetPRIBETORBranches",
            "PRIBETOR", With(NoErrors, "propertyTypeList"), "Client/CPLJacket/PRIBETOR/GetPRIBETORPropertyTypes",
            "PRIBETOR", With(new JObject { ["hasErrors"] = false, ["errorString"] = "" }, "PRIBETORPolicyJacketTypes"), "Client/CPLJacket/PRIBETOR/GetPRIBETORPolicyJacketTypes",
            "PRIBETOR", With(new JObject { ["hasErrors"] = false, ["errorString"] = "" }, "EndorsementCategories"), "Client/CPLJacket/PRIBETOR/GetPRIBETOREndorsementCategories",
            "Investors", With(new JObject { ["success"] = true, ["hasErrors"] = false, ["errorDescription"] = "" }, "lInvTitleGetproductsList"), "Client/CPLJacket/Investors/GetListOfProducts",
            "AlliantNational", new JObject { ["success"] = true, ["ErrorMessage"] = "", ["attorneys"] = new JArray(), ["offices"] = With(Success, "offices") }, "Client/CPLJacket/AlliantNational/GetCPLInfo",
            "AlliantNational", With(Success, "Offices"), "Client/CPLJacket/AlliantNational/InitializeJacket",
            "AlliantNational", With(Success, "cplTypes{}"), "Client/CPLJacket/AlliantNational/ChangeCPLOffice",
            "AlliantNational", With(Success, "policyTypesList{}", "signatoryList{}"), "Client/CPLJacket/AlliantNational/ChangeJacketOffice",
            "TheFundCPLJacket", With(Success, "theFundBranchList"), "Client/CPLJacket/TheFund/GetCPLBranches",
            "TheFundCPLJacket", With(Success, "theFundJacketBranchAddressList", "theFundJacketPolicyTypesList"), "Client/CPLJacket/TheFund/GetJacketBranches");

        /// <summary>CATIC's envelope: Status 1 (Success) and no messages, else Status 3 (Failure) with the message.</summary>
        private static JObject Envelope(string refused)
        {
            return new JObject { ["Status"] = refused == null ? 1 : 3, ["Messages"] = refused == null ? new JArray() : new JArray(new JObject { ["Text"] = refused, ["Type"] = 1 }) };
        }

        private static JToken CaticLetter(Args a, string replaces, string status)
        {
            var refused = SignedOut(a, "CATIC");
            var old = replaces == null ? null : Store.Where("cplorders", o => o.Is("Partner", "CATIC") && o.Is("Id", replaces)).LastOrDefault();
            if (refused == null && replaces != null && old == null) refused = "CATIC: there is no letter " + replaces + ".";
            var answer = Envelope(refused);
            if (refused != null) return answer;
            var order = Order(a, "CATIC", "CPL", NameOf("CATIC", "GetAvailableCPLTypes", null, a.S("cplType"), "ICLTypeId", "ICLTypeName"));
            answer["ICLDocuments"] = new JArray(new JObject { ["Document"] = order["Content"], ["DocumentName"] = order.Str("Number") + ".pdf", ["ICLId"] = order["Id"], ["ICLNumber"] = order["Number"], ["Id"] = order["Id"] });
            if (old != null) { old.Data["Status"] = status; Store.Save(old); }
            return answer;
        }

        private static readonly Dictionary<string, Func<Args, JToken>> General = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            // First National
            ["client/cpljacket/firstnational/fntigetcpl"] = a => Issue(a, "FirstNational", new JObject { ["Errors"] = "" }, "CPL", a.S("typeCode"), (r, o) =>
            {
                r["strLetterPdfString"] = o["Content"]; r["strFileNumber"] = a.S("fileNumber"); r["strLetterID"] = o["Number"];
            }),
            ["client/cpljacket/firstnational/fntigetjacket"] = a => Issue(a, "FirstNational", new JObject { ["Errors"] = "" }, "Jacket", a.S("typeCode"), (r, o) =>
            {
                r["strPolicyPdfString"] = o["Content"]; r["strFileNumber"] = a.S("fileNumber"); r["strPolicyNumber"] = o["Number"];
            }),
            // The partner's reply to a void, as text: its status element says whether it took.
            ["client/cpljacket/firstnational/fntivoid"] = a =>
            {
                var refused = SignedOut(a, "FirstNational") ?? (SetOrderStatus("FirstNational", a.S("policyNumber"), "Void") ? null : "There is no open order " + a.S("policyNumber") + ".");
                return "<Response><Status>" + (refused == null ? "SUCCEED" : "FAILED") + "</Status><Message>" + System.Security.SecurityElement.Escape(refused ?? "Voided") + "</Message></Response>";
            },

            // CATIC
            ["client/cpljacket/catic/getcaticcpl"] = a => CaticLetter(a, null, null),
            ["client/cpljacket/catic/revisecaticcpl"] = a => CaticLetter(a, a.S("cplid"), "Revised"),
            ["client/cpljacket/catic/resubmitcaticcpl"] = a => CaticLetter(a, a.S("cplid"), "Resubmitted"),
            ["client/cpljacket/catic/getcaticjacket"] = a =>
            {
                var refused = SignedOut(a, "CATIC");
                var answer = Envelope(refused);
                if (refused != null) return answer;
                var order = Order(a, "CATIC", "Jacket", NameOf("CATIC", "GetCATICAvailableJacketTypes", null, a.S("policyTypeId"), "jacketID", "jacketName"));
                answer["JacketDocuments"] = new JArray(new JObject { ["Document"] = order["Content"], ["DocumentName"] = order.Str("Number") + ".pdf", ["PolicyNumber"] = order["Number"], ["JacketID"] = order["Id"], ["ID"] = order["Id"] });
                return answer;
            },
            ["client/cpljacket/catic/voidcaticjacket"] = a =>
            {
                var refused = SignedOut(a, "CATIC") ?? (SetOrderStatus("CATIC", a.S("policyNumber"), "Void") ? null : "CATIC: there is no open jacket " + a.S("policyNumber") + ".");
                return Envelope(refused);
            },

            // Westcor: Success is the text "True"
            ["client/cpljacket/westcor/createcpl"] = a => Westcor(a, "CPL"),
            ["client/cpljacket/westcor/createjacket"] = a => Westcor(a, "Jacket"),

            // PRIBETOR (NCTI): a jacket covers the owner's and the loan policy for the amounts given
            ["client/cpljacket/pribetor/createncticpl"] = a => Issue(a, "PRIBETOR", NoErrors, "CPL", a.S("Property_Type_Id"), (r, o) =>
            {
                r["Transaction_Number"] = o["Number"]; r["CPL_Document"] = o["Content"]; r["CPL_Document_Type"] = "pdf";
                r["CPL_Document_Length"] = Convert.FromBase64String(o.Str("Content")).Length.ToString();
            }),
            ["client/cpljacket/pribetor/createpribetorjacket"] = a =>
            {
                var refused = SignedOut(a, "PRIBETOR");
                if (refused != null) return Failed(NoErrors, refused);
                var answer = NoErrors;
                var jacketId = "J-" + Store.NextId("cplorders");
                answer["Policy_Jacket_Id"] = jacketId;
                answer["Policy_Jacket_Type_Id"] = a.S("Policy_Jacket_Type_Id");
                foreach (var policy in new[] { "Owners", "Loan" }.Where(p => a.L(p + "_Liability_Amount") > 0 || a.S(p + "_Liability_Amount").Trim('0', '.') != ""))
                {
                    var o = Order(a, "PRIBETOR", "Jacket", policy, (policy == "Owners" ? "OP-" : "LP-") + Store.NextId("cplorders"), new JObject { ["JacketId"] = jacketId });
                    answer[policy + "_Policy_Number"] = o["Number"];
                    answer[policy + "_Policy_Document"] = o["Content"];
                    answer[policy + "_Policy_Document_Type"] = "pdf";
                }
                return answer;
            },
            ["client/cpljacket/pribetor/voidncticpl"] = a => PribetorVoid(a, a.S("cplNumber"), "cplVoidRespStr"),
            ["client/cpljacket/pribetor/voidpribetorjacket"] = a => PribetorVoid(a, a.S("jacketNumber"), "cplVoidRespStr"),

            // Investors
            ["client/cpljacket/investors/createproduct"] = a => Issue(a, "Investors", NoErrors, "CPL",
                NameOf("Investors", "GetListOfProducts", "lInvTitleGetproductsList", a.S("productId"), "productId", "productName"), (r, o) =>
                {
                    r["productNumber"] = o["Number"]; r["orderProductId"] = o["Id"].ToString(); r["documentBytes"] = o["Content"]; r["filename"] = o.Str("Number") + ".pdf";
                    r["underwriterFileNumber"] = o["FileNo"]; r["itcTrackingNumber"] = o["Id"].ToString(); r["ofacMatches"] = "";
                }),
            ["client/cpljacket/investors/voidproduct"] = a =>
            {
                var answer = (JObject)Voided(a, "Investors", NoErrors, a.S("orderID"));
                answer["voidResponseString"] = "";
                answer["isPolicyJacket"] = false;
                return answer;
            },

            // Alliant National
            ["client/cpljacket/alliantnational/ordercpl"] = a => Issue(a, "AlliantNational", Success, "CPL", a.S("type"), (r, o) =>
            {
                r["document"] = o["Content"]; r["Id"] = o["Id"]; r["PolicyNumber"] = o["Number"];
            }),
            ["client/cpljacket/alliantnational/orderjacket"] = a => Issue(a, "AlliantNational", Success, "Jacket", a.S("type"), (r, o) =>
            {
                r["document"] = o["Content"]; r["Id"] = o["Id"]; r["PolicyNumber"] = o["Number"];
            }),
            ["client/cpljacket/alliantnational/voidcpl"] = a => AlliantVoid(a, a.S("cplid")),
            ["client/cpljacket/alliantnational/voidjacket"] = a => AlliantVoid(a, a.S("jacketid")),

            // The Fund
            ["client/cpljacket/thefund/ordercpl"] = a => Issue(a, "TheFundCPLJacket", Success, "CPL", a.S("selectedCPLBranchOfficeText"), (r, o) =>
            {
                r["cplNumber"] = o["Number"]; r["cplBytes"] = o["Content"];
            }),
            ["client/cpljacket/thefund/orderjacket"] = a => Issue(a, "TheFundCPLJacket", Success, "Jacket", a.S("policyJacketTypeDescription"), (r, o) =>
            {
                r["policyJacketNumber"] = o["Number"]; r["policyJacketBytes"] = o["Content"]; r["policyJacketType"] = a.S("policyJacketTypeDescription");
            }),
        };

        // ---- GarbeTix's orders in the general form: placed as Pending; GarbeTix completes them later (a person
        // sets the order's Status to "Completed" in its cplorders record), and a completed order links its document.

        private static JToken GarbeTixOrders(Args a, string kind, bool completed)
        {
            return new JArray(Store.Where("cplorders", o => o.Is("Partner", "GarbeTix") && o.Is("Kind", kind) && o.Num("CCMasterID") == a.L("ccMasterID")
                    && o.Is("Status", completed ? "Completed" : "Pending"))
                .Select(r => r.Data).Select(o => new JObject
                {
                    ["ActiveOrder"] = !completed, ["AtomSeed"] = completed ? o["Atom"] : null, ["CCMasterID"] = o["CCMasterID"], ["ClientID"] = o["ClientID"],
                    ["CreatedDateTime"] = o["CreatedDateTime"], ["FileNo"] = o["FileNo"], ["OrderType"] = kind, ["TransactionExternalRef"] = o["Number"],
                    ["TransactionInternalRef"] = o["Id"].ToString(), ["UserName"] = o["User"], ["documentRecieved"] = completed,
                    ["URL"] = completed ? Program.Address + "WCFAtoms.svc/atoms/" + o.Str("Atom") : ""
                }));
        }

        private static readonly Dictionary<string, Func<Args, JToken>> GarbeTixGeneral = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["client/cpljacket/garbetix/placeorder"] = a =>
            {
                var refused = SignedOut(a, "GarbeTix");
                var kind = new[] { "CPL", "Jacket", "Commitment" }.FirstOrDefault(k => a.S("orderType").Equals(k, StringComparison.OrdinalIgnoreCase));
                if (refused == null && kind == null) refused = "GarbeTix: no order type " + a.S("orderType") + ".";
                if (refused != null) return new JObject { ["Success"] = "False", ["OrderNumber"] = "", ["Message"] = refused, ["ReturnedFile"] = "" };
                var order = Order(a, "GarbeTix", kind, kind, null, new JObject { ["Status"] = "Pending" });
                return new JObject { ["Success"] = "True", ["OrderNumber"] = order["Number"], ["Message"] = "", ["ReturnedFile"] = "" };
            },
            ["client/cpljacket/garbetix/getcplpendinglist"] = a => GarbeTixOrders(a, "CPL", false),
            ["client/cpljacket/garbetix/getjacketpendinglist"] = a => GarbeTixOrders(a, "Jacket", false),
            ["client/cpljacket/garbetix/getcommitmentpendinglist"] = a => GarbeTixOrders(a, "Commitment", false),
            ["client/cpljacket/garbetix/getcplcompletedlist"] = a => GarbeTixOrders(a, "CPL", true),
            ["client/cpljacket/garbetix/getjacketcompletedlist"] = a => GarbeTixOrders(a, "Jacket", true),
            ["client/cpljacket/garbetix/getcommitmentcompletedlist"] = a => GarbeTixOrders(a, "Commitment", true),
        };

        private static JToken Westcor(Args a, string kind)
        {
            var refused = SignedOut(a, "WestcorTitleSearch");
            if (refused != null) return new JObject { ["Success"] = "False", ["OrderNumber"] = "", ["Message"] = refused, ["ReturnedFile"] = "" };
            var order = Order(a, "WestcorTitleSearch", kind, a.S("type"));
            return new JObject { ["Success"] = "True", ["OrderNumber"] = order["Number"], ["Message"] = "", ["ReturnedFile"] = order["Content"] };
        }

        private static JToken PribetorVoid(Args a, string number, string replyMember)
        {
            var refused = SignedOut(a, "PRIBETOR");
            // A jacket's number is its Policy_Jacket_Id, which voids both its policies.
            var orders = refused != null ? new List<Row>() : Store.Where("cplorders", o => o.Is("Partner", "PRIBETOR") && (o.Is("Number", number) || o.Is("JacketId", number)) && !o.Is("Status", "Void")).ToList();
            foreach (var o in orders) { o.Data["Status"] = "Void"; Store.Save(o); }
            if (refused == null && orders.Count == 0) refused = "PRIBETOR: there is no open order " + number + ".";
            return new JObject { ["hasErrors"] = refused != null, ["errorString"] = refused ?? "", [replyMember] = "" };
        }

        private static JToken AlliantVoid(Args a, string number)
        {
            var answer = (JObject)Voided(a, "AlliantNational", Success, number);
            if ((bool)answer["success"]) answer["ErrorMessage"] = number + " voided.";
            return answer;
        }
    }
}
