// Part of the plain stand-in for the product's back end: the BrariZaAPI web API under /api/.
// Not the product's server. Sign-in answers from the users put in the store by hand
// (users/<email>.json, README "Back end"); it makes no accounts and sends no mail. What the programs
// save through the API (a partner's credentials, the terms-of-use acceptance, a theme, message
// templates, a file's extra contacts and shared notes, client and file settings) is filed in the store
// and comes back when they read it; a document record deleted here is gone for the TelteNex side too.
// The licence route always refuses. Every other route has no answer here: a yes/no question
// (is..., does..., can..., has..., show...) answers false, anything else null, sent as an empty body (Mono's
// JavaScriptSerializer reads an empty body as Nothing, False or 0 but throws on the text "null").
using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        private static Store Store { get { return TelteNex.Store; } }

        /// <summary>The JSON answer of a route (path after /api/, any case, '\' or '/').</summary>
        public static JToken Answer(string route, Args a)
        {
            route = route.Replace('\\', '/').Trim('/');
            Func<Args, JToken> answer;
            foreach (var table in Tables)
                if (table.TryGetValue(route.ToLowerInvariant(), out answer)) return answer(a);
            // A question: the last segment is is/does/can/did/has/should/show and a capitalised word.
            var last = route.Substring(route.LastIndexOf('/') + 1);
            var question = new[] { "is", "does", "do", "can", "did", "has", "have", "should", "show" };
            return question.Any(q => last.Length > q.Length && last.StartsWith(q, StringComparison.OrdinalIgnoreCase) && char.IsUpper(last[q.Length]))
                ? (JToken)false : JValue.CreateNull();
        }

        private static Dictionary<string, Func<Args, JToken>>[] tables;

        /// <summary>The route tables: Routes below and one per family of routes in the files beside this one
        /// (every static field of this type; keys in lower case).</summary>
        private static Dictionary<string, Func<Args, JToken>>[] Tables
        {
            get
            {
                return tables ?? (tables = typeof(BrariZa).GetFields(BindingFlags.NonPublic | BindingFlags.Public | BindingFlags.Static)
                    .Where(f => f.FieldType == typeof(Dictionary<string, Func<Args, JToken>>))
                    .Select(f => (Dictionary<string, Func<Args, JToken>>)f.GetValue(null)).ToArray());
            }
        }

        // ---- users (put in the store by hand) ----

        public static JObject User(string email)
        {
            var row = Store.Where("users", u => u.Is("Email", email)).FirstOrDefault();
            return row == null || row.Data.Get("Active") != null && !(bool)row.Data.Get("Active") ? null : row.Data;
        }

        /// <summary>A UserValidationResponse: Result 0 Success / 1 Failure; Errors 3 InvalidUserCredentials / 4 None.</summary>
        private static JToken SignIn(string email, string password)
        {
            var user = User(email);
            if (user != null && user.Str("Password") == password && password != "")
                return new JObject { ["Result"] = 0, ["Errors"] = 4, ["ErrorDescription"] = "" };
            return new JObject { ["Result"] = 1, ["Errors"] = 3, ["ErrorDescription"] = user == null ? "Invalid User Credentials" : "Invalid Password" };
        }

        private static JToken SetPassword(string email, string password)
        {
            var row = Store.Where("users", u => u.Is("Email", email)).FirstOrDefault();
            if (row == null || password == "") return false;
            row.Data["Password"] = password;
            Store.Save(row);
            return true;
        }

        private static JToken Done(bool success, string error = "")
        {
            return new JObject { ["success"] = success, ["ErrorMessage"] = success ? "" : error, ["orderId"] = "" };
        }

        private static JToken Rows(IEnumerable<Row> rows) { return new JArray(rows.Select(r => r.Data)); }

        private static JToken Setting(string kind, object key, string member)
        {
            return TelteNex.Setting(kind, key, member) ?? JValue.CreateNull();
        }

        private static readonly Dictionary<string, Func<Args, JToken>> Routes = new Dictionary<string, Func<Args, JToken>>(StringComparer.Ordinal)
        {
            // sign-in
            ["user/validate"] = a => SignIn(a.S("EmailID"), a.S("Password")),
            ["user/login"] = a => SignIn(a.S("EmailID"), a.S("Password")),
            ["user/changepassword"] = a =>
            {
                var check = (JObject)SignIn(a.S("EmailID"), a.S("Password"));
                if ((int)check["Result"] == 0 && !(bool)SetPassword(a.S("EmailID"), a.S("NewPassword")))
                    check = new JObject { ["Result"] = 1, ["Errors"] = 3, ["ErrorDescription"] = "The new password is empty" };
                return check;
            },
            ["user/resetpasswordbyemailfromuser"] = a => (bool)SetPassword(a.S("userEmailAddress"), a.S("Password"))
                ? new JObject { ["success"] = true, ["password"] = "", ["errorMessage"] = "" }
                : new JObject { ["success"] = false, ["password"] = "", ["errorMessage"] = "No such user" },
            ["user/resetpasswordbyemail"] = a => new JObject { ["success"] = false, ["password"] = "", ["errorMessage"] = "The back end stand-in sends no e-mail: a user's password is set in its store." },
            ["user/sponsorsettlementagent"] = a => Done(false, "The back end stand-in makes no accounts: users are added to its store."),
            ["user/doesactiveuserexist"] = a => User(a.S("userEmailAddress")) != null,
            ["ccdata/userexists"] = a => Done(User(a.S("emailAddress")) != null, "No such user"),
            ["user/getusernamebyuseremail"] = a => { var u = User(a.S("useremail")); return u == null ? "" : u.Str("UserName"); },
            ["user/getuserbyemail"] = a => { var u = User(a.S("useremailAddress")); if (u == null) return JValue.CreateNull(); u = (JObject)u.DeepClone(); u.Remove("Password"); return u; },
            ["user/isuserclientadministrator"] = a => { var u = User(a.S("emailAddress")); return u != null && u.Get("ClientAdministrator") != null && (bool)u.Get("ClientAdministrator"); },
            ["user/sendfailedauthentication"] = a =>
            {
                var row = TelteNex.Settings("failedauthentications", a.S("clientNo") + "-" + a.S("emailAddress"));
                row.Data["clientNo"] = a.S("clientNo");
                row.Data["emailAddress"] = a.S("emailAddress");
                row.Data["count"] = row.Data.Num("count") + 1;
                row.Data["message"] = a.S("message");
                row.Data["last"] = DateTime.Now;
                Store.Save(row);
                return true;
            },
            ["user/deletefailedauthentication"] = a => Store.Delete(TelteNex.Settings("failedauthentications", a.S("clientNo") + "-" + a.S("emailAddress"))),

            // the licence: never granted
            ["client/captureuserandlicenseinfoforaclient"] = a => false,

            // a partner's credentials kept for a user (the same records as TelteNex's SaveCollabcredentials)
            ["user/savecredentials"] = a =>
            {
                TelteNex.SaveCollabCredential(a.I("ClientID"), a.S("emailaddress"), a.S("collabAgentName"), a.S("userid"), a.S("pwd"), a.S("APIKey"));
                return Done(true);
            },
            ["user/getstoredcredentials"] = a =>
            {
                var c = TelteNex.CollabCredential(a.I("ClientID"), a.S("emailaddress"), a.S("collabAgentName"));
                // Nothing stored: an empty record of the user and partner (not connected), which the credentials dialog fills.
                return c == null
                    ? new JObject { ["Result"] = 1, ["Credential"] = new JObject { ["ClientID"] = a.I("ClientID"), ["UserID"] = a.S("emailaddress"), ["CollabAgentName"] = a.S("collabAgentName"), ["CollabUserName"] = "", ["CollabPassword"] = "", ["APIKey"] = "" }, ["Errors"] = 3, ["ErrorDescription"] = "No stored credentials" }
                    : new JObject { ["Result"] = 0, ["Credential"] = c.Data, ["Errors"] = 4, ["ErrorDescription"] = "" };
            },
            ["ccdata/deletecollabcredentials"] = a => { var c = TelteNex.CollabCredential(a.I("ClientID"), a.S("emailID"), a.S("Partner")); return c != null && Store.Delete(c); },

            // the client: its record and settings
            ["client/getclientidbyclientno"] = a => { var c = TelteNex.ClientByNo(a.S("ClientNo")); return c == null ? 0 : c.Num("ClientId"); },
            ["client/aredocsincloudforaclient"] = a => { var c = TelteNex.ClientByNo(a.S("ClientNo")); return c != null && c.Get("AreDocsInCloud") != null && (bool)c.Get("AreDocsInCloud"); },
            ["client/getclientfeaturesandupdatesonlaunch"] = a =>
            {
                var c = TelteNex.ClientById(a.I("clientid"));
                var features = c == null ? new JObject() : (JObject)(c.Get("Features") as JObject ?? new JObject()).DeepClone();
                foreach (var licence in new[] { "licenseExpire", "licenseexpirationmessage", "bombDate", "isBombSet" }) features.Remove(licence);
                return features;
            },
            ["client/termsofuse/accepttermsofuse"] = a => TelteNex.SetSetting("usersettings", a.S("EmailAddress"), "TermsOfUseAccepted" + a.I("ClientID"), true),
            ["client/termsofuse/diduseraccepttermsofuse"] = a => Setting("usersettings", a.S("emailAddress"), "TermsOfUseAccepted" + a.I("clientID")).Type == JTokenType.Boolean,
            ["client/setclientwanttouseownemailcredentials"] = a => TelteNex.SetSetting("clientsettings", a.I("ClientID"), "UseOwnEmailCredentials", a.B("val")),
            ["client/doesclientwanttouseownemailcredentials"] = a => Setting("clientsettings", a.I("ClientID"), "UseOwnEmailCredentials").Type == JTokenType.Boolean && (bool)Setting("clientsettings", a.I("ClientID"), "UseOwnEmailCredentials"),
            ["client/setclientownemailcredentials"] = a => TelteNex.SetSetting("clientsettings", a.I("ClientID"), "OwnEmailCredentials", new JObject { ["emailAddress"] = a.S("emailAddress"), ["emailPassword"] = a.S("emailPassword") }),
            // No rule stored: a rule that asks nothing (no length, no prior passwords, no expiry).
            ["client/passwordrequirement"] = a => TelteNex.Setting("clientsettings", a.I("ClientID"), "PasswordRequirement") ?? new JObject { ["PasswordMinLength"] = 0, ["PriorPasswords"] = 0 },
            ["client/updatepasswordrequirement"] = a => { var body = (JObject)a["$body"]; TelteNex.SetSetting("clientsettings", (int)body.Num("ClientID"), "PasswordRequirement", body); return true; },

            // the user's theme
            ["ccdata/updatetheme"] = a => { TelteNex.SetSetting("usersettings", a.S("emailID"), "Theme", a.S("ThemeName")); return Done(true); },
            ["ccdata/getthemebyusername"] = a => Setting("usersettings", a.S("emailID"), "Theme"),

            // message templates: add (MessageTemplateID 0), update or delete (IsDelete)
            ["ccdata/addnewmessagetemplate"] = a =>
            {
                var row = a.L("MessageTemplateID") == 0 ? null : Store.Get("messagetemplates", a.S("MessageTemplateID"));
                if (a.B("IsDelete")) return Done(row != null && Store.Delete(row), "No such template");
                var data = row == null ? new JObject { ["ClientID"] = a.I("ClientID"), ["UserID"] = a.S("emailID"), ["SortOrder"] = 0 } : row.Data;
                data["TemplateName"] = a.S("templateName");
                data["TemplateType"] = a.S("templateType");
                data["templateText"] = a.S("templateText");
                data["Template"] = a.S("template");
                data["ClientTemplate"] = a.B("ClientTemplate");
                if (row == null) Store.Add("messagetemplates", "MessageTemplateID", data); else Store.Save(row);
                return Done(true);
            },
            ["ccdata/getmessagetemplatesbyclientid"] = a => Rows(Store.Where("messagetemplates", t => t.Num("ClientID") == a.I("ClientID") && t.Is("TemplateType", a.S("TemplateType"))
                && ((bool)t["ClientTemplate"] || t.Is("UserID", a.S("emailID")))).OrderBy(t => t.Data.Num("SortOrder"))),

            // a file's additional contacts
            ["fileadditionalcontact/addupdate"] = a =>
            {
                var body = (JObject)a["$body"];
                var id = body.Num("FileAdditionalContactID");
                if (id != 0 && Store.Get("filecontacts", id.ToString()) == null) return Done(false, "No such contact");
                if (id == 0) Store.Add("filecontacts", "FileAdditionalContactID", body); else Store.Put("filecontacts", id.ToString(), body);
                return Done(true);
            },
            ["fileadditionalcontact/getfileaddtlcontactbycode"] = a => new JObject
            {
                ["contacts"] = Rows(Store.Where("filecontacts", c => c.Num("ClientID") == a.I("ClientID") && c.Num("ccMasterID") == a.L("ccMasterID"))),
                ["contactTypes"] = new JArray()
            },
            ["fileadditionalcontact/delete"] = a => { var c = Store.Get("filecontacts", a.S("ContactID")); return Done(c != null && Store.Delete(c), "No such contact"); },

            // notes shared on a file
            ["file/informant/filenotes/addfilenotetoshare"] = a => { TelteNex.SetSetting("sharedfilenotes", a.L("ccmasterid"), a.S("fileNotesKey"), a.S("createdBy")); return true; },
            ["file/informant/filenotes/deletefilenotetoshare"] = a => { var row = TelteNex.Settings("sharedfilenotes", a.L("ccmasterid")); var gone = row.Data.Remove(a.S("fileNotesKey")); Store.Save(row); return gone; },
            ["file/informant/filenotes/getactivefilenotestoshare"] = a => new JArray(TelteNex.Settings("sharedfilenotes", a.L("ccmasterid")).Data.Properties().Select(p => p.Name)),
            ["client/insertnotebetweenplayerandsettlementagent"] = a =>
            {
                var note = new JObject { ["ClientID"] = a.I("ClientID"), ["CCMasterID"] = a.L("CCMasterID"), ["CreatedDateTime"] = DateTime.Now, ["Active"] = true };
                foreach (var m in new[] { "FileNo", "CreatedBy", "CreatedByEmailAddress", "Recipient", "Message", "Player" }) note[m] = a.S(m);
                Store.Add("playernotes", "id", note);
                return true;
            },
            ["client/getallnotebetweenplayerandsettlementagentbyccmasterid"] = a => Rows(Store.Where("playernotes", n => n.Num("ClientID") == a.I("ClientID") && n.Num("CCMasterID") == a.L("CCMasterID"))),

            // a closing file's flags and its CPLs
            ["client/updateccmaster"] = a => TelteNex.SetSetting("filesettings", a.L("CCMasterID"), a.S("columnType"), a.B("value")),
            ["client/getccmastercolumnvalue"] = a => { var v = Setting("filesettings", a.L("CCMasterID"), a.S("columnType")); return v.Type == JTokenType.Boolean && (bool)v; },
            ["client/fileswithcpl"] = a => new JArray(a.List("fileList").Where(no =>
            {
                var file = TelteNex.File(a.I("ClientID"), no);
                return file != null && TelteNex.CplJackets(long.Parse(file.Key), a.I("ClientID")).Any(j => j.Data.Is("CPLorJacket", "CPL") && !j.Data.Is("status", "Void"));
            })),

            // document records (the TelteNex side's)
            ["client/deletedocument"] = a => { var d = TelteNex.Document(a.L("documentID"), a.I("ClientID")); return d != null && Store.Delete(d); },
            ["documents/getdocuments"] = a =>
            {
                var clientId = (int)(TelteNex.ClientByNo(a.S("ClientNo")) ?? new JObject()).Num("ClientId");
                var file = TelteNex.File(clientId, a.S("FileNo"));
                return file == null ? new JArray() : Rows(Store.Where("documents", d => d.Num("ClientID") == clientId && d.Num("CCMasterId") == long.Parse(file.Key)));
            },
            ["user/documents/getdocumentidbyname"] = a =>
            {
                var clientId = (int)(TelteNex.ClientByNo(a.S("ClientNo")) ?? new JObject()).Num("ClientId");
                var file = TelteNex.File(clientId, a.S("FileNo"));
                var doc = file == null ? null : Store.Where("documents", d => d.Num("ClientID") == clientId && d.Num("CCMasterId") == long.Parse(file.Key) && d.Is("DocumentName", a.S("documentName"))).LastOrDefault();
                return doc == null ? 0 : doc.Data.Num("DocumentID");
            },
        };
    }
}
