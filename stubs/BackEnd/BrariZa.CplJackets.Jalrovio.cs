// Part of the plain stand-in for the product's back end: the routes of JALROVIOCplJackets and of the newer
// GarbeTix form (Client/New/CPLJacket/GarbeTix), answered as BrariZa.CplJackets.cs says. JALROVIO's firms
// are its Firms list (by state: {id: name}); every firm has the state's offices and underwriters (its
// Offices list, as the Patriot search reads it). The newer GarbeTix form records nothing itself, so an
// order placed there is also filed with the file's CPLs and jackets (cpljackets) and documents.
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        // ---- JALROVIO (partner JALROVIO) ----

        /// <summary>The firms (with the first picked) and the state's offices and underwriters; a firm's own
        /// offices and underwriters (GetOfficeUW) are the same.</summary>
        private static JToken JalrovioFirms(Args a, bool withFirms)
        {
            var ok = new JObject { ["success"] = true, ["ErrorMessage"] = "", ["officeID"] = "", ["UnderwriterCode"] = "", ["lockinOfficeandUnderwriterCode"] = false, ["enableUWR"] = false };
            var refused = SignedOut(a, "JALROVIO");
            if (refused != null) return Failed(ok, refused);
            var state = a.S("propertyState");
            var firms = Keyed("JALROVIO", "Firms", state) as JObject ?? new JObject();
            var offices = Keyed("JALROVIO", "Offices", state) as JObject ?? new JObject();
            ok["firmloaded"] = withFirms;
            ok["firms"] = firms;
            ok["firmID"] = withFirms ? firms.Properties().Select(p => p.Name).FirstOrDefault() : a.S("firmID");
            ok["offices"] = offices["offices"] ?? new JObject();
            ok["underWriters"] = offices["underWriters"] ?? new JObject();
            return ok;
        }

        private static readonly Dictionary<string, Func<Args, JToken>> JalrovioLists = Lists(
            "JALROVIO", With(Success, "CPlTypes", "myLenders"), "JALROVIO/CPLJacket/JALROVIOGetCPLTypes",
            "JALROVIO", With(Success, "types"), "JALROVIO/CPLJacket/JALROVIOGetJacketTypes",
            "JALROVIO", With(Success, "parties"), "JALROVIO/CPLJacket/JALROVIOGetClosingAttorney",
            "JALROVIO", With(Success, "parties"), "JALROVIO/CPLJacket/JALROVIOSecondParty",
            "JALROVIO", With(Success, "states"), "JALROVIO/CPLJacket/JALROVIOSecondPartyState");

        /// <summary>A letter or jacket of the type sent: its number, the order's id and its document.</summary>
        private static JToken JalrovioOrder(Args a, string kind)
        {
            var type = a["cplType"] as JObject ?? new JObject();
            return Issue(a, "JALROVIO", Success, kind, type.Str("Description"), (r, o) =>
            {
                r["policyNumber"] = o["Number"];
                r["JacketID"] = o["Id"].ToString();
                r["documents"] = new JArray(new JObject { ["documentName"] = o.Str("DocumentName") + ".pdf", ["base64"] = o["Content"], ["PolicyTypeCategory"] = kind == "CPL" ? "CPL" : type.Str("TypeCode") });
            });
        }

        private static readonly Dictionary<string, Func<Args, JToken>> Jalrovio = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["jalrovio/title/getfirms"] = a => JalrovioFirms(a, true),
            ["jalrovio/title/getofficeuw"] = a => JalrovioFirms(a, false),
            ["jalrovio/cpljacket/jalroviogetcpl"] = a => JalrovioOrder(a, "CPL"),
            ["jalrovio/cpljacket/jalroviogetjacket"] = a => JalrovioOrder(a, "Jacket"),
            // A letter is voided by its number, a jacket by its id.
            ["jalrovio/cpljacket/jalroviovoidcpljacket"] = a => Voided(a, "JALROVIO", Success, a.S("policyNumber")),
        };

        // ---- GarbeTix's newer form (partner GarbeTix) ----

        private static JObject GarbeTixData(string member)
        {
            var ok = NoErrors;
            ok[member] = new JObject { ["data"] = new JArray() };
            return ok;
        }

        private static readonly Dictionary<string, Func<Args, JToken>> GarbeTixLists = Lists(
            "GarbeTix", With(NoErrors, "agentsList"), "Client/New/CPLJacket/GarbeTix/GetAgents",
            "GarbeTix", With(NoErrors, "agentBranchesList"), "Client/New/CPLJacket/GarbeTix/GetAgentBranches",
            "GarbeTix", With(NoErrors, "transactionTypeData"), "Client/New/CPLJacket/GarbeTix/TransactionType",
            "GarbeTix", With(NoErrors, "fileTypeData"), "Client/New/CPLJacket/GarbeTix/GetFileTypes",
            "GarbeTix", With(NoErrors, "productCategoryData"), "Client/New/CPLJacket/GarbeTix/GetProductCategoriesByFileType",
            "GarbeTix", With(NoErrors, "productTypeData"), "Client/New/CPLJacket/GarbeTix/GetProductTypesByFileTypeAndProductCategory",
            "GarbeTix", GarbeTixData("stateList"), "Client/New/CPLJacket/GarbeTix/StateList",
            "GarbeTix", GarbeTixData("countyList"), "Client/New/CPLJacket/GarbeTix/CountyListByState",
            "GarbeTix", With(NoErrors, "menuData"), "Client/New/CPLJacket/GarbeTix/GetEndorsements");

        /// <summary>The file's GarbeTix orders placed from the newer form.</summary>
        private static IEnumerable<JObject> GarbeTixFileOrders(Args a)
        {
            return Store.Where("cplorders", o => o.Is("Partner", "GarbeTix") && o.Num("CCMasterID") == a.L("CCMasterID") && o.Num("ClientID") == a.I("ClientID")
                && (o["Request"] as JObject ?? new JObject()).Str("fileType") != "").Select(r => r.Data);
        }

        /// <summary>A new order on the file (PostOrder) or a product added to its order (PostProduct): a CPL when
        /// the category or product names one, else a jacket, filed with its document.</summary>
        private static JToken GarbeTixPost(Args a, bool product)
        {
            var refused = SignedOut(a, "GarbeTix");
            if (refused != null) return Failed(NoErrors, refused);
            var name = a.S("productType");
            var cpl = new[] { a.S("productCategory"), name }.Any(s => s.IndexOf("CPL", StringComparison.OrdinalIgnoreCase) >= 0 || s.IndexOf("Closing Protection", StringComparison.OrdinalIgnoreCase) >= 0);
            var o = Order(a, "GarbeTix", cpl ? "CPL" : "Jacket", name);
            var user = First(a, "emailAddress", "EmailAddress");
            var doc = Store.Add("documents", "DocumentID", new JObject
            {
                ["DocumentName"] = o.Str("DocumentName") + ".pdf", ["DocumentExtn"] = ".pdf", ["DocType"] = cpl ? "CPL" : "PolicyJacket", ["Active"] = true,
                ["FileSize"] = Convert.FromBase64String(o.Str("Content")).Length, ["CCMasterId"] = o["CCMasterID"], ["ClientID"] = o["ClientID"],
                ["CreatedBy"] = user, ["CreatedDateTime"] = DateTime.Now
            });
            Store.Add("cpljackets", "Id", new JObject
            {
                ["CPLorJacket"] = cpl ? "CPL" : "PolicyJacket", ["CCMasterID"] = o["CCMasterID"], ["ClientID"] = o["ClientID"], ["DocumentId"] = long.Parse(doc.Key),
                ["UnderWriter"] = "GarbeTix", ["CreatedBy"] = user, ["PolicyNumber"] = o["Number"], ["PolicyType"] = name, ["PolicyId"] = o["Id"].ToString(),
                ["ProductName"] = name, ["CreatedDateTIme"] = DateTime.Now
            });
            var answer = NoErrors;
            var data = product ? new JObject { ["product_id"] = o["Id"], ["product"] = name } : new JObject { ["file_id"] = o["Id"], ["file_status"] = "Open" };
            data["file"] = o["FileNo"];
            data["file_type"] = a.S("fileType");
            answer["orderResponse"] = new JObject { ["data"] = data };
            if (!product) { answer["productID"] = o["Id"]; answer["product"] = name; }
            return answer;
        }

        private static readonly Dictionary<string, Func<Args, JToken>> GarbeTixNew = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            ["client/new/cpljacket/garbetix/validatelogin"] = a => { var refused = SignedOut(a, "GarbeTix"); return refused == null ? NoErrors : Failed(NoErrors, refused); },
            // The file type of the file's order, "" while it has none (the form then posts a new order).
            ["client/new/cpljacket/garbetix/getgarbetixorderfiletype"] = a =>
            {
                var first = GarbeTixFileOrders(a).FirstOrDefault();
                return first == null ? "" : ((JObject)first["Request"]).Str("fileType");
            },
            ["client/new/cpljacket/garbetix/postorder"] = a => GarbeTixPost(a, false),
            ["client/new/cpljacket/garbetix/postproduct"] = a => GarbeTixPost(a, true),
        };
    }
}
