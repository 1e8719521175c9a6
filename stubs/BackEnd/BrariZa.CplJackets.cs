// Part of the plain stand-in for the product's back end: the routes of the CPL and policy jacket partners
// (010's ccData.StartCplJackets and the partner forms it opens). The partners can't be had, so:
// - every route that names a user signs in with the credentials the suite stored for the user
//   (collabcredentials; Fidelity, of which the suite keeps none, by the user's e-mail); where a person put the
//   partner's accounts in the store, partneraccounts/<any>.json { "Partner": <the name the credentials are
//   filed under, e.g. "TRGCCPLJacket">, "UserName", "Password" }, they must match one, else the route answers the partner's message;
// - the partner's lists (agents, offices, letter and jacket types, clauses, ...) are records a person puts
//   in the store as the services gateway's are (BrariZa.Partners.cs), partnerlists/*.json { "Partner",
//   "List": the route's last part, "Items" }: the route's answer members (an object), or a bare list, or
//   for an answer that depends on a picked value (an office) a list of answers; list items carrying a
//   member named as one of the route's arguments (agent, state, instrument type ...) are answered only
//   where it matches; without a record the lists are empty;
// - an order (CPL, jacket, commitment, revision) is filed in cplorders/<Id>.json with its number and status,
//   and answered with a plain PDF made here that says what was ordered (kept as an atom of the file, so
//   008 lists it); a void sets the order's status.
// What the forms then record (tblCPLJacket rows, document records) goes through the TelteNex side.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        // ---- partner accounts ----

        /// <summary>The partner's message when the user's stored credentials don't sign in to it; null when they do.
        /// A route that names no user is not checked; without the partner's accounts in the store, stored
        /// credentials sign in.</summary>
        private static string SignedOut(Args a, string partner)
        {
            var user = First(a, "emailAddress", "emailID", "EmailAddress");
            // A route that sends only the partner's user name and password (JALROVIO's second party states).
            if (user == "" && a.Has("userName") && a.Has("password")) return CplAccount(partner, a.S("userName"), a.S("password"));
            if (user == "") user = a.S("userName");
            if (user == "") return null;
            var clientId = a.I("ClientID");
            var stored = Store.Where("collabcredentials", c => c.Is("UserID", user) && c.Is("CollabAgentName", partner) && (clientId == 0 || c.Num("ClientID") == clientId)).FirstOrDefault();
            // Fidelity signs the user in by the vendor's token and the user's e-mail: the suite keeps no Fidelity credentials.
            if (stored == null) return partner == "Fidelity" ? null : partner + ": no credentials are stored for " + user + ".";
            return CplAccount(partner, stored.Data.Str("CollabUserName"), stored.Data.Str("CollabPassword"));
        }

        private static string CplAccount(string partner, string userName, string password)
        {
            var accounts = Store.Where("partneraccounts", p => p.Is("Partner", partner)).ToList();
            return accounts.Count == 0 || accounts.Any(p => p.Data.Is("UserName", userName) && p.Data.Str("Password") == password)
                ? null : partner + ": invalid user name or password.";
        }

        private static string First(Args a, params string[] names)
        {
            return names.Select(a.S).FirstOrDefault(v => v != "") ?? "";
        }

        /// <summary>The failed form of an answer: its success flag false (or error flag true) and the message.</summary>
        private static JObject Failed(JObject ok, string message)
        {
            var answer = (JObject)ok.DeepClone();
            foreach (var p in answer.Properties().ToList())
            {
                var name = p.Name.ToLowerInvariant();
                if (name == "success") p.Value = false;
                else if (name == "haserrors") p.Value = true;
                else if (name == "errormessage" || name == "errordescription" || name == "errors" || name == "errordesc") p.Value = message;
            }
            return answer;
        }

        // ---- the partners' lists ----

        /// <summary>The partner a list is filed under: the credentials' agent name without its suffix.</summary>
        private static string ListPartner(string agent)
        {
            foreach (var suffix in new[] { "CPLJacket", "TitleSearch" })
                if (agent.EndsWith(suffix, StringComparison.Ordinal)) return agent.Substring(0, agent.Length - suffix.Length);
            return agent;
        }

        /// <summary>A route's list put in the store: Partner (ListPartner), List (the route's last part), else null.</summary>
        private static JToken RouteList(string agent, string route)
        {
            return PartnerList(ListPartner(agent), route.Substring(route.LastIndexOf('/') + 1), JValue.CreateNull());
        }

        /// <summary>The items of a list that match the route's arguments they name.</summary>
        private static JToken Matching(JToken list, Args a)
        {
            var items = list as JArray;
            if (items == null) return list;
            return new JArray(items.Where(i =>
            {
                var o = i as JObject;
                return o == null || o.Properties().All(p => p.Value is JContainer || a[p.Name] is JToken || a.S(p.Name) == "" || o.Is(p.Name, a[p.Name]));
            }));
        }

        /// <summary>A list route: the answer ok (its success members) with the person's lists; a bare list when ok is null.</summary>
        private static JToken Listed(string route, Args a, string partner, JObject ok)
        {
            var items = RouteList(partner, route);
            var refused = SignedOut(a, partner);
            if (ok == null) return refused != null ? new JArray() : Matching(items as JArray ?? new JArray(), a);
            if (refused != null) return Failed(ok, refused);
            // The items are the answer's members, or (for an answer that depends on a picked value, an
            // office ...) a list of such objects, the first that matches answered.
            var record = items as JObject ?? (items is JArray ? ((JArray)Matching(items, a)).OfType<JObject>().FirstOrDefault() : null) ?? new JObject();
            var answer = (JObject)ok.DeepClone();
            foreach (var p in record.Properties()) answer[p.Name] = Matching(p.Value, a);
            return answer;
        }

        /// <summary>The name a partner's list (or a list member of it) gives a value (a type's or product's code), else the value itself.</summary>
        private static string NameOf(string agent, string route, string member, string value, string valueMember = "Value", string nameMember = "Name")
        {
            var items = RouteList(agent, route);
            var list = (member == null ? items : items is JObject ? items[member] : null) as JArray ?? new JArray();
            var item = list.OfType<JObject>().FirstOrDefault(i => value != "" && i.Is(valueMember, value));
            return item == null || item.Str(nameMember) == "" ? value : item.Str(nameMember);
        }

        // The success members of the answers (properties: the route tables in other files use them as they are made).
        private static JObject Success { get { return new JObject { ["success"] = true, ["ErrorMessage"] = "" }; } }
        private static JObject NoErrors { get { return new JObject { ["hasErrors"] = false, ["errorDescription"] = "" }; } }
        private static JObject WfgOk { get { return new JObject { ["HasErrors"] = false, ["ErrorDescription"] = "", ["PairsList"] = new JArray() }; } }

        /// <summary>An answer's success members with its lists empty ("name") and its dictionaries empty ("name{}").</summary>
        private static JObject With(JObject ok, params string[] lists)
        {
            foreach (var list in lists)
                if (list.EndsWith("{}")) ok[list.Substring(0, list.Length - 2)] = new JObject(); else ok[list] = new JArray();
            return ok;
        }

        /// <summary>Routes answering lists, from (partner, answer's success members or null for a bare list, route) triples.</summary>
        private static Dictionary<string, Func<Args, JToken>> Lists(params object[] spec)
        {
            var table = new Dictionary<string, Func<Args, JToken>>(StringComparer.OrdinalIgnoreCase);
            for (var i = 0; i < spec.Length; i += 3)
            {
                var partner = (string)spec[i];
                var ok = (JObject)spec[i + 1];
                var route = (string)spec[i + 2];
                table[route.ToLowerInvariant()] = a => Listed(route, a, partner, ok);
            }
            return table;
        }

        // ---- orders ----

        /// <summary>Files an order and makes its document; the order record carries Number, Status,
        /// DocumentName (without extension) and Content (the PDF, base64).</summary>
        private static JObject Order(Args a, string partner, string kind, string product, string number = null, JObject extra = null)
        {
            var clientId = a.I("ClientID");
            var ccMasterId = a.L("CCMasterID");
            var file = TelteNex.File(ccMasterId);
            var fileNo = file == null ? First(a, "fileNo", "FileNumber") : ((JObject)file.Data.Get("CCMaster") ?? new JObject()).Str("FILENO");
            var order = new JObject
            {
                ["Partner"] = partner, ["Kind"] = kind, ["Product"] = product, ["ClientID"] = clientId, ["CCMasterID"] = ccMasterId,
                ["FileNo"] = fileNo, ["User"] = First(a, "emailAddress", "userName", "EmailAddress"), ["CreatedDateTime"] = DateTime.Now,
                ["Request"] = a["$body"] as JObject ?? new JObject()
            };
            if (extra != null) order.Merge(extra);
            var id = Store.NextId("cplorders");
            order["Id"] = id;
            order["Status"] = order.Str("Status") == "" ? "Issued" : order["Status"];
            order["Number"] = number ?? (kind == "CPL" ? "L" : kind == "Commitment" ? "C" : "P") + "-" + id.ToString("D6", CultureInfo.InvariantCulture);
            order["DocumentName"] = kind + "_" + order.Str("Number");
            var content = Pdf(partner + " " + kind, new[]
            {
                "Number: " + order.Str("Number"), "Product: " + product, "File: " + fileNo, "Issued: " + DateTime.Now.ToString("MM/dd/yyyy HH:mm", CultureInfo.InvariantCulture),
                "User: " + order.Str("User"), "", "Made by the back end's stand-in in place of " + partner + "'s document."
            });
            order["Atom"] = TelteNex.AddAtom(clientId, ccMasterId, order.Str("DocumentName") + ".pdf", content);
            Store.Put("cplorders", id.ToString(CultureInfo.InvariantCulture), order);
            order["Content"] = Convert.ToBase64String(content);
            return order;
        }

        /// <summary>Sets the status of the partner's order of that number (or id); false when there is none.</summary>
        private static bool SetOrderStatus(string partner, string number, string status)
        {
            var row = Store.Where("cplorders", o => o.Is("Partner", partner) && (o.Is("Number", number) || o.Is("Id", number))).LastOrDefault();
            if (row == null || row.Data.Is("Status", "Void")) return false;
            row.Data["Status"] = status;
            row.Data["ModifiedDateTime"] = DateTime.Now;
            Store.Save(row);
            return true;
        }

        /// <summary>A one-page PDF of plain text lines (Helvetica).</summary>
        private static byte[] Pdf(string title, IEnumerable<string> lines)
        {
            Func<string, string> esc = s => new string((s ?? "").Select(c => c < 32 || c > 126 ? '?' : c).ToArray()).Replace("\\", "\\\\").Replace("(", "\\(").Replace(")", "\\)");
            var text = new StringBuilder("BT /F1 16 Tf 72 720 Td (" + esc(title) + ") Tj /F1 11 Tf");
            foreach (var line in lines) text.Append(" 0 -18 Td (" + esc(line) + ") Tj");
            text.Append(" ET");
            var objects = new[]
            {
                "<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica >>",
                "<< /Length " + text.Length + " >>\nstream\n" + text + "\nendstream"
            };
            var pdf = new StringBuilder("%PDF-1.4\n");
            var offsets = new List<int>();
            for (var i = 0; i < objects.Length; i++)
            {
                offsets.Add(pdf.Length);
                pdf.Append(i + 1).Append(" 0 obj\n").Append(objects[i]).Append("\nendobj\n");
            }
            var xref = pdf.Length;
            pdf.Append("xref\n0 ").Append(objects.Length + 1).Append("\n0000000000 65535 f \n");
            foreach (var offset in offsets) pdf.Append(offset.ToString("D10", CultureInfo.InvariantCulture)).Append(" 00000 n \n");
            pdf.Append("trailer\n<< /Size ").Append(objects.Length + 1).Append(" /Root 1 0 R >>\nstartxref\n").Append(xref).Append("\n%%EOF\n");
            return Encoding.ASCII.GetBytes(pdf.ToString());
        }
    }
}
