// Part of the plain stand-in for the product's back end: 013's security dialogs (users of a client),
// its document type dialog and its text messages.
//   CCData/GetUserInfo, CCdata/AddUpdateUser, CCData/LockUnlockUser, CCData/EnableDisableuser,
//   CCData/ResetPassword, ccdata/AssociateUserWithClient, Users/Admin/GetUsersByClientID
//       users/<email>.json: a user added here has a client, a role (BelongsToGroup), names, the security
//       features restricted for it (Features: "0"/"1" per FeatureID) and banks; it has no password until
//       one is put in the store (no e-mail is sent, so a password reset is refused). Locked and Active
//       (disabled when false) are set by the dialogs.
//       securityfeatures/<FeatureID>.json (FeatureID, FeatureName, ParentFeatureID): by hand, the product's
//       list of features a user may be kept from.
//   CCData/GetDocumentTypes                        documenttypes/<lkpDocumentID>.json (lkpDocumentID,
//                                                  DocumentType): by hand, the product's list
//   CCData/GetDocumentConfig, CCData/UpdateDocumentTypes   documentconfigs/: a client's type for each document name
//   TextService/SendMessage                        textmessages/<id>.json: kept, not sent (no SMS here)
//   User/sponsor{Customer,InvestorBroker,Lender,SellerRealEstateAgent,BuyerRealEstateAgent}ForOrderExpress,
//   client/getDistinctUsersByClientIDAndAncillaryUserCompanyName, user/deleteuser
//       Order Express's company users: users/<email>.json sponsored by a client (SponsoredBy, AncillaryUserCompanyName,
//       Role the kind of player), without a password (no e-mail is sent) and not among the client's own users
//   user/isPlayerAlreadySponsoredForInformant      true when users/ holds the e-mail sponsored by the client
//                                                  (SponsoredBy) as that kind of player (Role, e.g. Buyer)
using System;
using System.Collections.Generic;
using System.Linq;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static partial class BrariZa
    {
        /// <summary>A user record whether active or not (User() leaves out disabled users).</summary>
        private static Row StoredUser(string email) { return Store.Where("users", u => u.Is("Email", email)).FirstOrDefault(); }

        private static JObject UserEntry(JObject u)
        {
            var name = string.Join(" ", new[] { u.Str("FirstName"), u.Str("MiddleName"), u.Str("LastName") }.Where(s => s != ""));
            return new JObject
            {
                ["emailAddress"] = u.Str("Email"), ["Name"] = name != "" ? name : u.Str("UserName"), ["FirstName"] = u.Str("FirstName"),
                ["LastName"] = u.Str("LastName"), ["MiddleName"] = u.Str("MiddleName"), ["Role"] = u.Str("Role"),
                ["LastLoginDate"] = u.Get("LastLoginDate"), ["LastUpdated"] = u.Get("LastUpdated")
            };
        }

        private static JToken ChangeStoredUser(Args a, Action<JObject> change)
        {
            var row = StoredUser(a.S("emailAddress"));
            if (row == null) return Done(false, "No such user");
            change(row.Data);
            row.Data["LastUpdated"] = DateTime.Now;
            Store.Save(row);
            return Done(true);
        }

        /// <summary>A player a client sponsors for Order Express (OrderExpressWithOrWithoutInformantRequest): a user of a company.</summary>
        private static JToken SponsorForOrderExpress(Args a, string role)
        {
            if (a.S("agentEmailAddress") == "") return new JObject { ["result"] = "", ["errors"] = "No e-mail address" };
            if (StoredUser(a.S("agentEmailAddress")) != null) return new JObject { ["result"] = "", ["errors"] = "The user " + a.S("agentEmailAddress") + " already exists." };
            var name = a.S("agentName").Trim();
            var space = name.IndexOf(' ');
            Store.Put("users", a.S("agentEmailAddress"), new JObject
            {
                ["Email"] = a.S("agentEmailAddress"), ["UserName"] = name, ["FirstName"] = space < 0 ? name : name.Substring(0, space), ["LastName"] = space < 0 ? "" : name.Substring(space + 1),
                ["Active"] = true, ["Role"] = role, ["SponsoredBy"] = a.I("FileClientID"), ["AncillaryUserCompanyName"] = a.S("companyName"),
                ["StreetAddress"] = a.S("agentStreet"), ["City"] = a.S("agentCity"), ["State"] = a.S("agentState"), ["PostalCode"] = a.S("agentZip"), ["PhoneNumber"] = a.S("agentPhone"),
                ["ExternalTitleAgent"] = a.B("ExternalTitleAgent"), ["ClosingSoftware"] = a.I("ClosingSoftware"), ["CreatedBy"] = a.S("currentUserID"), ["CreatedDateTime"] = DateTime.Now
            });
            return new JObject { ["result"] = "Success", ["errors"] = "None" };
        }

        private static readonly Dictionary<string, Func<Args, JToken>> UserRoutes = new Dictionary<string, Func<Args, JToken>>(StringComparer.Ordinal)
        {
            ["teltenexapi/getallusersbyclientid"] = a => new JArray(Store.Where("users", u => u.Num("ClientID") == a.I("ClientID")).Select(r => r.Data.Str("Email"))),
            ["users/admin/getusersbyclientid"] = a => Listed("users", Store.Where("users", u => u.Num("ClientID") == a.I("ClientID")).Select(r => UserEntry(r.Data))),
            ["ccdata/getuserinfo"] = a =>
            {
                var features = Store.All("securityfeatures").Select(r => r.Data).ToList();
                var row = a.S("emailAddress") == "" ? null : StoredUser(a.S("emailAddress"));
                var flags = (row == null ? "" : row.Data.Str("Features")).PadRight(features.Select(f => (int)f.Num("FeatureID")).DefaultIfEmpty(0).Max(), '0');
                return new JObject
                {
                    ["success"] = row != null || a.S("emailAddress") == "", ["ErrorMessage"] = row == null && a.S("emailAddress") != "" ? "No such user" : "",
                    ["userSecurityFeature"] = flags, ["NodeSecurityFeatures"] = new JArray(features),
                    ["Banks"] = row == null ? new JArray() : row.Data.Get("Banks") ?? new JArray(),
                    ["NoOfUsers"] = Store.Where("users", u => u.Num("ClientID") == a.I("ClientID")).Count(),
                    ["UserGroup"] = row == null ? "" : row.Data.Str("Role"),
                    ["UserDisabled"] = row != null && row.Data.Get("Active") != null && !(bool)row.Data.Get("Active"),
                    ["UserLocked"] = row != null && row.Data.Get("Locked") != null && (bool)row.Data.Get("Locked"),
                    ["user"] = row == null ? null : UserEntry(row.Data)
                };
            },
            ["ccdata/addupdateuser"] = a =>
            {
                var row = StoredUser(a.S("emailAddress"));
                if (a.B("NewUser") && row != null) return Done(false, "The user " + a.S("emailAddress") + " already exists.");
                if (!a.B("NewUser") && row == null) return Done(false, "No such user");
                var u = row == null ? new JObject { ["Email"] = a.S("emailAddress"), ["Active"] = true, ["ClientID"] = a.I("ClientID"), ["CreatedBy"] = a.S("currentUserEmail") } : row.Data;
                var restricted = a.List("selFeature").Select(int.Parse).ToList();
                u["Role"] = a.S("BelongsToGroup");
                u["FirstName"] = a.S("FirstName");
                u["MiddleName"] = a.S("Middle");
                u["LastName"] = a.S("LastName");
                u["Features"] = new string(Enumerable.Range(1, restricted.DefaultIfEmpty(0).Max()).Select(i => restricted.Contains(i) ? '1' : '0').ToArray());
                u["Banks"] = a["Banks"] as JArray ?? new JArray();
                u["LastUpdated"] = DateTime.Now;
                if (row == null) Store.Put("users", a.S("emailAddress"), u); else Store.Save(row);
                return Done(true);
            },
            ["ccdata/lockunlockuser"] = a => ChangeStoredUser(a, u => u["Locked"] = a.I("requestType") != 1),
            ["ccdata/enabledisableuser"] = a => ChangeStoredUser(a, u => u["Active"] = a.I("requestType") == 0),
            ["ccdata/resetpassword"] = a => Done(false, "The back end stand-in sends no e-mail: a user's password is set in its store."),
            ["ccdata/associateuserwithclient"] = a => ChangeStoredUser(a, u => u["ClientID"] = a.I("ClientID")),

            ["user/sponsorcustomerfororderexpress"] = a => SponsorForOrderExpress(a, "Customer"),
            ["user/sponsorinvestorbrokerfororderexpress"] = a => SponsorForOrderExpress(a, "Investor"),
            ["user/sponsorlenderfororderexpress"] = a => SponsorForOrderExpress(a, "Lender"),
            ["user/sponsorsellerrealestateagentfororderexpress"] = a => SponsorForOrderExpress(a, "Listing Broker"),
            ["user/sponsorbuyerrealestateagentfororderexpress"] = a => SponsorForOrderExpress(a, "Selling Broker"),
            ["client/getdistinctusersbyclientidandancillaryusercompanyname"] = a => new JArray(Store.Where("users", u => u.Num("SponsoredBy") == a.I("clientID")
                && u.Is("AncillaryUserCompanyName", a.S("ancillaryUserCompanyName"))).Select(r =>
                {
                    var u = (JObject)r.Data.DeepClone();
                    u.Remove("Password");
                    u["FirsName"] = u.Str("FirstName");
                    return u;
                })),
            ["user/isplayeralreadysponsoredforinformant"] = a => Store.Where("users", u => u.Is("Email", a.S("emailAddress")) && u.Num("SponsoredBy") == a.I("clientId")
                && u.Is("Role", a.S("ancillaryUserType"))).Any(),
            ["user/deleteuser"] = a => { var u = StoredUser(a.S("emailaddress")); return u != null && Store.Delete(u); },

            ["ccdata/getdocumenttypes"] = a => new JArray(Store.All("documenttypes").Select(t => new JObject { ["Key"] = t.Data.Num("lkpDocumentID"), ["Value"] = t.Data.Str("DocumentType") })),
            ["ccdata/getdocumentconfig"] = a => new JArray(Store.Where("documentconfigs", c => c.Num("ClientID") == a.I("ClientID"))
                .Select(c => new JObject { ["Item1"] = c.Data.Num("lkpDocumentID"), ["Item2"] = c.Data.Str("documentName") })),
            ["ccdata/updatedocumenttypes"] = a =>
            {
                foreach (var d in (a["docTypes"] as JArray ?? new JArray()).Children<JObject>())
                {
                    var row = Store.Where("documentconfigs", c => c.Num("ClientID") == a.I("ClientID") && c.Is("documentName", d.Str("documentName"))).FirstOrDefault();
                    var data = row == null ? new JObject { ["ClientID"] = a.I("ClientID"), ["documentName"] = d.Str("documentName") } : row.Data;
                    data["lkpDocumentID"] = d.Num("lkpDocumentID");
                    data["ModifiedBy"] = a.S("emailID");
                    if (row == null) Store.Add("documentconfigs", "id", data); else Store.Save(row);
                }
                return Done(true);
            },

            ["textservice/sendmessage"] = a =>
            {
                if (a.List("SendToPhoneNumbers").Length == 0) return new JObject { ["success"] = false, ["errormessage"] = "No phone number to send to" };
                var message = (JObject)((JObject)a["$body"]).DeepClone();
                message["SentDateTime"] = DateTime.Now;
                Store.Add("textmessages", "id", message);
                return new JObject { ["success"] = true, ["errormessage"] = "" };
            },
        };
    }
}
