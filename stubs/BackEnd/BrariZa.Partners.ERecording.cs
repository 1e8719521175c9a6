// Part of the plain stand-in for the product's back end: the e-recording partners' routes. Simplifile:
// the back end hands the form's XML to Simplifile and its XML back (simplifileResponse); here the
// stand-in keeps the packages itself (simplifilepackages: sid, file, recipient county, status
// "Draft", documents with their pages). It signs in the Simplifile user and password the suite
// stored for the user; the counties Simplifile records in and their instrument types are its
// Counties list a person puts in the store (partnerlists, keyed by the county's state+county FIPS
// code). CSC: its credentials are those the suite stored, checked against CSC's accounts where a person put
// them (partneraccounts, as the CPL partners'); the counties it records in, with their FIPS codes, are its
// Counties list (keyed by state).
using System;
using System.Collections.Generic;
using System.Linq;
using System.Security;
using System.Xml.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        /// <summary>
        /// Simplifile wraps XML in the success shape that every Simplifile answer uses, so errors
        /// also come back with success true and an error element inside the XML. Packages live in
        /// simplifilepackages and are matched by sid and client. A package sid is "SFP" plus the
        /// store's next id; a document sid is "SFD" plus that next id and the document's position,
        /// and documents are kept inside their package's documents array. Only verifyfips,
        /// createpackage and getauthenticationtoken check for stored Simplifile credentials, and
        /// the token given is a fresh random GUID. A file's sids are recorded once per file and
        /// sid, and they are listed only while their package still exists. The CSC routes answer
        /// Result 0 when the check succeeds and 1 otherwise, and a null from CplAccount counts as
        /// valid credentials.
        /// </summary>
        private static JToken Simplifile(string xml) { return new JObject { ["success"] = true, ["ErrorMessage"] = "", ["simplifileResponse"] = xml }; }

        private static JToken SimplifileError(string message) { return Simplifile("<xml><error><message>" + SecurityElement.Escape(message) + "</message></error></xml>"); }

        private static bool SimplifileUser(Args a)
        {
            return TelteNex.CollabCredential(a.I("ClientID"), a.S("EmailID"), "Simplifile") != null;
        }

        private static Row Package(Args a, string member)
        {
            return Store.Where("simplifilepackages", p => p.Is("sid", a.S(member)) && p.Num("ClientID") == a.I("ClientID")).FirstOrDefault();
        }

        private static string PackageXml(Row p)
        {
            var package = new XElement("object", new XElement("sid", p.Data.Str("sid")), new XElement("name", p.Data.Str("name")), new XElement("status", p.Data.Str("status")));
            foreach (var d in (p.Data.Get("documents") as JArray ?? new JArray()).OfType<JObject>())
                package.Add(new XElement("documents", new XElement("id", d.Str("sid")), new XElement("data", new XElement("name", d.Str("name"))),
                    new XElement("instrument_type", d.Str("instrument_type")), new XElement("uri", "packages/" + p.Data.Str("sid") + "/documents/" + d.Str("sid")),
                    new XElement("pages_uri", "packages/" + p.Data.Str("sid") + "/documents/" + d.Str("sid") + "/pages"), new XElement("status", d.Str("status")), new XElement("sid", d.Str("sid"))));
            return new XElement("xml", package).ToString(SaveOptions.DisableFormatting);
        }

        private static readonly Dictionary<string, Func<Args, JToken>> ERecordingRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase)
        {
            // Simplifile
            ["simplifile/verifyfips"] = a =>
            {
                if (!SimplifileUser(a)) return SimplifileError("Simplifile credentials are not set up for " + a.S("EmailID") + ".");
                var fips = (string)XDocument.Parse(a.S("PostXML")).Root.Element("County") ?? "";
                var known = PartnerList("Simplifile", "Counties", new JObject())[fips] != null;
                return Simplifile("<xml><ServiceResponse><Success>" + (known ? "true" : "false") + "</Success><Response>" + (known ? 2 : 0) + "</Response></ServiceResponse></xml>");
            },
            ["simplifile/getcountyrequirements"] = a =>
            {
                var types = PartnerList("Simplifile", "Counties", new JObject())[a.S("FipsCode")];
                if (types == null) return SimplifileError("Simplifile does not record in county " + a.S("FipsCode") + ".");
                return Simplifile(new XElement("xml", new XElement("ServiceResponse", new XElement("List", types.Select(t => new XElement("item", new XElement("name", t.ToString())))))).ToString(SaveOptions.DisableFormatting));
            },
            ["simplifile/createpackage"] = a =>
            {
                if (!SimplifileUser(a)) return SimplifileError("Simplifile credentials are not set up for " + a.S("EmailID") + ".");
                var data = XDocument.Parse(a.S("PostXML")).Root.Element("object").Element("data");
                var sid = "SFP" + Store.NextId("simplifilepackages");
                var row = Store.Add("simplifilepackages", "id", new JObject
                {
                    ["sid"] = sid, ["ClientID"] = a.I("ClientID"), ["name"] = (string)data.Element("package_name"), ["recipient_id"] = (string)data.Element("recipient_id"),
                    ["external_package_id"] = (string)data.Element("external_package_id"), ["status"] = "Draft", ["documents"] = new JArray(), ["Created"] = DateTime.Now
                });
                return Simplifile(PackageXml(row));
            },
            ["simplifile/getpackagedetails"] = a => { var p = Package(a, "SidsID"); return p == null ? SimplifileError("No package " + a.S("SidsID") + ".") : Simplifile(PackageXml(p)); },
            ["simplifile/deletepackage"] = a => { var p = Package(a, "SidsCode"); return p == null || !Store.Delete(p) ? SimplifileError("No package " + a.S("SidsCode") + ".") : Simplifile("<xml><ServiceResponse><Success>true</Success></ServiceResponse></xml>"); },
            ["simplifile/adddocument"] = a =>
            {
                var p = Package(a, "SidsCode");
                if (p == null) return SimplifileError("No package " + a.S("SidsCode") + ".");
                var data = XDocument.Parse(a.S("PostXML")).Root.Element("object").Element("data");
                var documents = p.Data.Get("documents") as JArray ?? new JArray();
                var doc = new JObject
                {
                    ["sid"] = "SFD" + Store.NextId("simplifilepackages") + "-" + (documents.Count + 1), ["name"] = (string)data.Element("document_name"),
                    ["instrument_type"] = (string)data.Element("instrument_type"), ["status"] = "Draft", ["pages"] = (string)data.Element("pages")
                };
                documents.Add(doc);
                p.Data["documents"] = documents;
                Store.Save(p);
                return Simplifile("<xml><object><sid>" + doc.Str("sid") + "</sid><status>Draft</status></object></xml>");
            },
            ["simplifile/deletedocument"] = a =>
            {
                var p = Package(a, "SidsCode");
                var doc = p == null ? null : (p.Data.Get("documents") as JArray ?? new JArray()).OfType<JObject>().FirstOrDefault(d => d.Is("sid", a.S("DocSidID")));
                if (doc == null) return SimplifileError("No document " + a.S("DocSidID") + ".");
                doc.Remove();
                Store.Save(p);
                return Simplifile("<xml><ServiceResponse><Success>true</Success></ServiceResponse></xml>");
            },
            ["simplifile/retrievedocument"] = a =>
            {
                var doc = Store.Where("simplifilepackages", p => p.Num("ClientID") == a.I("ClientID")).SelectMany(p => (p.Data.Get("documents") as JArray ?? new JArray()).OfType<JObject>())
                    .FirstOrDefault(d => d.Is("sid", a.S("DocSidID")));
                return Simplifile(doc == null ? "" : doc.Str("pages"));
            },
            ["simplifile/geturl"] = a => PartnerList("Simplifile", "URL", ""), // Simplifile's address, where a person put it
            ["simplifile/getauthenticationtoken"] = a => SimplifileUser(a)
                ? Simplifile("<xml><AuthenticationResponse><Token>" + Guid.NewGuid().ToString("N") + "</Token></AuthenticationResponse></xml>")
                : SimplifileError("Simplifile credentials are not set up for " + a.S("EmailID") + "."),
            ["client/simplifile/getsidsforafile"] = a => new JArray(Store.Where("simplifilesids", s => s.Num("ccmasterid") == a.L("ccmasterid") && s.Num("clientid") == a.I("clientid"))
                .Select(s => s.Data.Str("sid")).Where(sid => Store.Where("simplifilepackages", p => p.Is("sid", sid)).Any())),
            ["client/simplifile/insertsimplifilesidsforafile"] = a =>
            {
                if (!Store.Where("simplifilesids", s => s.Num("ccmasterid") == a.L("ccmasterid") && s.Is("sid", a.S("sid"))).Any())
                    Store.Add("simplifilesids", "id", new JObject { ["ccmasterid"] = a.L("ccmasterid"), ["clientid"] = a.I("clientid"), ["sid"] = a.S("sid") });
                return true;
            },

            // CSC
            ["user/erecording/csc/verifycsclogincredentials"] = a =>
            {
                var stored = TelteNex.CollabCredential(a.I("clientID"), a.S("emailAddress"), "CSC");
                var error = stored == null ? "No CSC credentials are stored." : CplAccount("CSC", stored.Data.Str("CollabUserName"), stored.Data.Str("CollabPassword"));
                return new JObject { ["Result"] = error == null ? 0 : 1, ["ErrorDescription"] = error ?? "", ["CredentialsValid"] = error == null };
            },
            ["user/erecording/csc/verifyifcscworksinthisstateandcounty"] = a =>
            {
                var works = Keyed("CSC", "Counties", a.S("state")).OfType<JObject>().Any(c => c.Is("County", a.S("countyName")));
                return new JObject { ["Result"] = works ? 0 : 1, ["ErrorDescription"] = works ? "" : "CSC does not record in " + a.S("countyName") + ".", ["cscWorksInThisCounty"] = works };
            },
            ["user/erecording/csc/getfipscodeforstateandcounty"] = a =>
            {
                var county = Keyed("CSC", "Counties", a.S("state")).OfType<JObject>().FirstOrDefault(c => c.Is("County", a.S("countyName")));
                return new JObject { ["Result"] = county == null ? 1 : 0, ["ErrorDescription"] = county == null ? "No FIPS code." : "", ["FipsCode"] = county == null ? "" : county.Str("FipsCode") };
            },
        };
    }
}
