// Part of the plain stand-in for the product's back end: what the TelteNex service operations answer.
// Not the product's server: it files what the programs save (closing files, document records, CPLs and
// jackets, partner credentials, settings, bulletin notes, viewers) in the store and gives it back when
// they read it. Clients come from the store as they were put there by hand (clients/<ClientId>.json).
// Every other operation has no answer here, and Soap writes its empty response.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.Linq;
using System.Reflection;
using Newtonsoft.Json.Linq;
using welteTix.ccLink;

namespace BackEnd
{
    public static partial class TelteNex
    {
        public static Store Store;

        /// <summary>Answers an operation; null where the stand-in has no answer (the empty response).</summary>
        public static object Answer(string op, Args a)
        {
            Func<Args, object> answer;
            foreach (var table in Tables)
                if (table.TryGetValue(op, out answer)) return answer(a);
            return null;
        }

        private static Dictionary<string, Func<Args, object>>[] tables;

        /// <summary>The operation tables: Operations below and one per family in the files beside this one
        /// (every static field of this type).</summary>
        private static Dictionary<string, Func<Args, object>>[] Tables
        {
            get
            {
                return tables ?? (tables = typeof(TelteNex).GetFields(BindingFlags.NonPublic | BindingFlags.Public | BindingFlags.Static)
                    .Where(f => f.FieldType == typeof(Dictionary<string, Func<Args, object>>))
                    .Select(f => (Dictionary<string, Func<Args, object>>)f.GetValue(null)).ToArray());
            }
        }

        // ---- clients (put in the store by hand) ----

        public static JObject ClientById(int id)
        {
            var row = Store.Where("clients", c => c.Num("ClientId") == id).FirstOrDefault();
            return row == null ? null : row.Data;
        }

        public static JObject ClientByNo(string no)
        {
            var row = Store.Where("clients", c => c.Is("ClientNo", no)).FirstOrDefault();
            return row == null ? null : row.Data;
        }

        private static tblClient Client(JObject c) { return c == null ? null : (tblClient)Store.ToType(c, typeof(tblClient)); }

        private static int IdOfClientNo(string no) { var c = ClientByNo(no); return c == null ? 0 : (int)c.Num("ClientId"); }

        // ---- closing files: files/<CCMasterID>.json holds the whole FullFile ----

        private static IEnumerable<Row> Files(int clientId)
        {
            return Store.Where("files", f => Master(f).Num("ClientID") == clientId);
        }

        private static JObject Master(JObject file) { return file.Get("CCMaster") as JObject ?? new JObject(); }

        public static Row File(int clientId, string fileNo)
        {
            return Files(clientId).FirstOrDefault(f => Master(f.Data).Is("FILENO", fileNo));
        }

        public static Row File(long ccMasterId) { return ccMasterId == 0 ? null : Store.Get("files", ccMasterId.ToString()); }

        /// <summary>Saves a closing file (the members given, but for nulls, replace the stored ones) and returns its CCMasterID.</summary>
        private static long SaveFile(int clientId, string fileNo, JObject parts, string renamedFrom = "")
        {
            var row = File(clientId, renamedFrom.Length > 0 ? renamedFrom : fileNo) ?? File(clientId, fileNo);
            var id = row == null ? Store.NextId("files") : long.Parse(row.Key);
            var data = row == null ? new JObject() : row.Data;
            // A member sent as Nothing (the sync leaves BSInfo, ExistMtg, Parcel out that way) keeps what was stored.
            foreach (var p in parts.Properties().Where(p => p.Value.Type != JTokenType.Null)) data.Set(p.Name, p.Value);
            var master = Master(data);
            master.Set("CCMasterID", id);
            master.Set("ClientID", clientId);
            master.Set("FILENO", fileNo);
            data.Set("CCMaster", master);
            // Every part of the file carries the file's CCMasterID.
            foreach (var part in data.Properties().Select(p => p.Value).SelectMany(v => v is JArray ? v.Children() : (IEnumerable<JToken>)new[] { v }).OfType<JObject>())
                if (part != master && part.Get("CCMasterID") != null) part.Set("CCMasterID", id);
            Store.Put("files", id.ToString(), data);
            return id;
        }

        private static object FileOf(Row file, Type type) { return file == null ? null : Store.ToType(file.Data, type); }

        private static object MasterOf(Row file) { return file == null ? null : Store.ToType(Master(file.Data), typeof(CCMASTER)); }

        private static CCMASTER[] Masters(int clientId)
        {
            return Files(clientId).Select(f => (CCMASTER)MasterOf(f)).ToArray();
        }

        /// <summary>A part of a stored file (Property, BSInfo ...) in the shape the operation returns.</summary>
        private static object Part(Args a, string member)
        {
            var file = File(a.L("ccMasterID"));
            var value = file == null ? null : file.Data.Get(member);
            if (value == null || value.Type == JTokenType.Null) return null;
            if (a.Returns.IsArray && !(value is JArray)) value = new JArray(value);
            if (!a.Returns.IsArray && value is JArray) value = value.FirstOrDefault();
            return Store.ToType(value, a.Returns);
        }

        // ---- document records: documents/<DocumentID>.json, a tblDocument with its ClientID ----

        private static IEnumerable<Row> Documents(int clientId, long ccMasterId)
        {
            return Store.Where("documents", d => d.Num("ClientID") == clientId && d.Num("CCMasterId") == ccMasterId);
        }

        public static Row Document(long id, int clientId)
        {
            var row = Store.Get("documents", id.ToString());
            return row != null && (clientId == 0 || row.Data.Num("ClientID") == clientId) ? row : null;
        }

        private static long AddDocument(tblDocument doc, int clientId, bool stamp)
        {
            var data = Store.ToJson(doc);
            if (stamp) data.Set("CreatedDateTime", DateTime.Now);
            data["ClientID"] = clientId;
            return long.Parse(Store.Add("documents", "DocumentID", data).Key);
        }

        private static bool UpdateDocument(Args a, params object[] memberValues)
        {
            var row = Document(a.L("documentID"), a.I("ClientID"));
            if (row == null) return false;
            for (var i = 0; i < memberValues.Length; i += 2) row.Data.Set((string)memberValues[i], memberValues[i + 1]);
            Store.Save(row);
            return true;
        }

        private static tblDocument[] Docs(IEnumerable<Row> rows)
        {
            return rows.Select(r => (tblDocument)Store.ToType(r.Data, typeof(tblDocument))).ToArray();
        }

        private static T[] Of<T>(IEnumerable<Row> rows)
        {
            return rows.Select(r => (T)Store.ToType(r.Data, typeof(T))).ToArray();
        }

        // ---- who may see a document or a file (viewer lists) ----

        private static void AddViewers(string kind, Args a, JObject keys)
        {
            foreach (var viewer in a.List("viewerList"))
            {
                var data = (JObject)keys.DeepClone();
                data["ViewableBy"] = viewer;
                data["CreateDateTime"] = DateTime.Now;
                Store.Add(kind, "id", data);
            }
        }

        private static IEnumerable<Row> Viewers(string kind, string keyMember, long key, int clientId)
        {
            return Store.Where(kind, v => v.Num(keyMember) == key && v.Num("ClientID") == clientId);
        }

        private static object DeleteViewers(string kind, string keyMember, Args a, long key, bool onlyListed)
        {
            var listed = a.List("viewerList");
            foreach (var v in Viewers(kind, keyMember, key, a.I("ClientID")).ToList())
                if (!onlyListed || listed.Contains(v.Data.Str("ViewableBy"), StringComparer.OrdinalIgnoreCase)) Store.Delete(v);
            return null;
        }

        // ---- CPLs and policy jackets: cpljackets/<Id>.json, a tblCPLJacket ----

        private static object AddCplJacket(Args a)
        {
            var data = new JObject
            {
                ["CPLorJacket"] = a.S("cplorjacket"), ["CCMasterID"] = a.L("ccmasterid"), ["ClientID"] = a.I("clientid"),
                ["DocumentId"] = a.L("documentid"), ["UnderWriter"] = a.S("partner"), ["CreatedBy"] = a.S("createdBy"),
                ["PolicyNumber"] = a.S("policyNumber"), ["PolicyType"] = a.S("policyType"), ["PolicyId"] = a.S("policyid"),
                ["ProductSuffix"] = a.S("productSuffix"), ["ProductName"] = a.S("productName"), ["CheckNumber"] = a.S("CheckNumber"),
                ["CreatedDateTIme"] = DateTime.Now
            };
            if (a.Has("useCPLAddress")) data["UseCPLAddress"] = a.B("useCPLAddress");
            if (a.Has("secondDocumentID")) data["secondDocID"] = a.L("secondDocumentID");
            Store.Add("cpljackets", "Id", data);
            return true;
        }

        public static IEnumerable<Row> CplJackets(long ccMasterId, int clientId)
        {
            return Store.Where("cpljackets", j => j.Num("CCMasterID") == ccMasterId && j.Num("ClientID") == clientId);
        }

        private static bool IsCpl(JObject j) { return j.Is("CPLorJacket", "CPL"); }

        // The file's orders of the partner as the forms list them: a voided one is gone from the list
        // (the forms mark it Void and reload; a revised one stays, as Sytato's form hides it itself).
        private static object CplJacketsOf(Args a, bool cpl)
        {
            return Of<tblCPLJacket>(CplJackets(a.L("ccmasterid"), a.I("clientid"))
                .Where(j => IsCpl(j.Data) == cpl && j.Data.Is("UnderWriter", a.S("underwriter")) && !j.Data.Is("status", "Void")));
        }

        private static object CplJacketsBetween(Args a, bool cpl, bool byClient)
        {
            var from = (DateTime)a["fromDate"];
            var to = ((DateTime)a["toDate"]).Date.AddDays(1);
            DateTime made;
            return Of<tblCPLJacket>(Store.Where("cpljackets", j => IsCpl(j) == cpl && (!byClient || j.Num("ClientID") == a.I("ClientID"))
                && DateTime.TryParse(j.Str("CreatedDateTIme"), System.Globalization.CultureInfo.InvariantCulture, System.Globalization.DateTimeStyles.None, out made) && made >= from && made < to));
        }

        private static object UpdateCplJacket(Args a, string keyMember, string key, string member, string value)
        {
            var rows = CplJackets(a.L("ccmasterid"), a.I("clientid")).Where(j => j.Data.Is(keyMember, key)).ToList();
            foreach (var j in rows) { j.Data.Set(member, value); Store.Save(j); }
            return rows.Count > 0;
        }

        private static string[] FilesWith(Args a, bool cpl)
        {
            return a.List("ccmasteridlist").Select(long.Parse).Distinct()
                .Where(id => CplJackets(id, a.I("clientid")).Any(j => IsCpl(j.Data) == cpl && !j.Data.Is("status", "Void")))
                .Select(id => File(id)).Where(f => f != null).Select(f => Master(f.Data).Str("FILENO")).ToArray();
        }

        // ---- a partner's credentials kept for a user: collabcredentials/<Id>.json ----

        public static Row CollabCredential(int clientId, string user, string agent)
        {
            return Store.Where("collabcredentials", c => c.Num("ClientID") == clientId && c.Is("UserID", user) && c.Is("CollabAgentName", agent)).FirstOrDefault();
        }

        public static void SaveCollabCredential(int clientId, string user, string agent, string userName, string password, string apiKey)
        {
            var row = CollabCredential(clientId, user, agent);
            var data = row == null ? new JObject { ["ClientID"] = clientId, ["UserID"] = user, ["CollabAgentName"] = agent, ["CreatedDate"] = DateTime.Now, ["CreatedBy"] = user } : row.Data;
            data["CollabUserName"] = userName;
            data["CollabPassword"] = password;
            data["APIKey"] = apiKey;
            data["ModifiedDate"] = DateTime.Now;
            data["ModifiedBy"] = user;
            if (row == null) Store.Add("collabcredentials", "CollabCredentialsID", data); else Store.Save(row);
        }

        // ---- small settings kept per client, per file or per user ----

        public static Row Settings(string kind, object key)
        {
            var k = Convert.ToString(key, System.Globalization.CultureInfo.InvariantCulture);
            return Store.Get(kind, k) ?? new Row { Kind = kind, Key = Store.FileKey(k), Data = new JObject() };
        }

        public static bool SetSetting(string kind, object key, string member, object value)
        {
            var row = Settings(kind, key);
            row.Data.Set(member, value);
            Store.Save(row);
            return true;
        }

        public static JToken Setting(string kind, object key, string member) { return Settings(kind, key).Data.Get(member); }

        // ---- the operations ----

        private static readonly Dictionary<string, Func<Args, object>> Operations = new Dictionary<string, Func<Args, object>>(StringComparer.Ordinal)
        {
            ["Ping"] = a => true,
            ["GetAzureAccountInfo"] = a => new tblCloudAccountInfo
            {
                Id = 1,
                cloudAccountName = ConfigurationManager.AppSettings["cloudAccountName"],
                cloudAccountKey = ConfigurationManager.AppSettings["cloudAccountKey"],
                cloudBlobContainer = ConfigurationManager.AppSettings["cloudBlobContainer"],
                cloudBackupContainer = ConfigurationManager.AppSettings["cloudBackupContainer"]
            },

            // clients
            ["GetClientIDByClientNo"] = a => IdOfClientNo(a.S("clientNo")),
            ["GetClientIDByClientName"] = a => { var c = Store.Where("clients", x => x.Is("ClientName", a.S("clientName"))).FirstOrDefault(); return c == null ? 0 : (int)c.Data.Num("ClientId"); },
            ["GetClientByClientNo"] = a => Client(ClientByNo(a.S("ClientNo"))),
            ["GetClientByClientID"] = a => Client(ClientById(a.I("ClientID"))),
            ["GetClientNoByClientID"] = a => { var c = ClientById(a.I("clientID")); return c == null ? null : c.Str("ClientNo"); },
            ["GetClientNameByClientID"] = a => { var c = ClientById(a.I("clientID")); return c == null ? null : c.Str("ClientName"); },
            ["GetClientStateByClientID"] = a => { var c = ClientById(a.I("ClientID")); return c == null ? null : c.Str("State"); },
            ["GetClientIDByCCMasterID"] = a => { var f = File(a.L("CCMasterID")); return f == null ? 0 : (int)Master(f.Data).Num("ClientID"); },
            ["GetClientNoByCCMasterID"] = a => { var f = File(a.L("CCMasterID")); var c = f == null ? null : ClientById((int)Master(f.Data).Num("ClientID")); return c == null ? null : c.Str("ClientNo"); },

            // closing files
            ["SaveFullFile"] = a => { var id = IdOfClientNo(a.S("ClientNo")); return id != 0 && SaveFile(id, a.S("FileNo"), Store.ToJson(a["fullFile"])) > 0; },
            ["SaveFullFileInFullOrParts"] = a =>
            {
                var full = Store.ToJson(a["fullFile"]);
                var parts = a.B("isCompleteFile") ? full : new JObject(full.Properties().Where(p => a.List("partsOfFile").Contains(p.Name, StringComparer.OrdinalIgnoreCase)));
                return a.I("ClientID") != 0 && SaveFile(a.I("ClientID"), a.S("FileNo"), parts, a.S("oldFileName")) > 0;
            },
            ["SaveCCMaster"] = a => { var id = IdOfClientNo(a.S("ClientNo")); return id != 0 && SaveFile(id, a.S("FileNo"), new JObject { ["CCMaster"] = Store.ToJson(a["master"]) }) > 0; },
            ["GetFullFileInfoByClientIDAndFileNo"] = a => FileOf(File(IdOfClientNo(a.S("clientno")), a.S("FileNo")), typeof(FullFile)),
            ["GetFullFileInfoByClientIDAndCCMasterID"] = a => FileOf(Files(a.I("ClientID")).FirstOrDefault(f => f.Key == a.S("ccMasterID")), typeof(FullFile)),
            ["GetAllFilesFullFileInfoByClientID"] = a => Of<FullFile>(Files(a.I("ClientID"))),
            ["GetFileByFileNoClientNo"] = a => FileOf(File(IdOfClientNo(a.S("ClientNo")), a.S("FileNo")), typeof(FILE)),
            ["GetCCMasterIdByClientIdAndFileNo"] = a => { var f = File(a.I("ClientId"), a.S("FileNo")); return f == null ? 0L : long.Parse(f.Key); },
            ["GetCCMASTERIDByFileNoAndClientID"] = a => { var f = File(a.I("ClientID"), a.S("fileNo")); return f == null ? 0L : long.Parse(f.Key); },
            ["GetCCMasterIdByClientNoAndFileNo"] = a =>
            {
                var clientId = IdOfClientNo(a.S("ClientNo"));
                var f = File(clientId, a.S("FileNo"));
                return new GetCCMasterIdByClientNoAndFileNoResponse(f == null ? 0 : long.Parse(f.Key), clientId);
            },
            ["GetFileNoByCCMasterIDAndClientID"] = a => { var f = File(a.L("ccMasterID")); return f == null ? null : Master(f.Data).Str("FILENO"); },
            ["GetFileNobyCCMasterID"] = a =>
            {
                var f = File(a.L("ccmasterID"));
                var c = f == null ? null : ClientById((int)Master(f.Data).Num("ClientID"));
                return new GetFileNobyCCMasterIDResponse(f == null ? null : Master(f.Data).Str("FILENO"), c == null ? null : c.Str("ClientNo"));
            },
            ["GetCCMASTERByCCMasterID"] = a => MasterOf(File(a.L("ccMasterID"))),
            ["GetCCMASTERListByClientID"] = a => Masters(a.I("ClientID")),
            ["GetAllFilesByClientID"] = a => Masters(a.I("ClientID")),
            ["GetCCMasterCountByClientID"] = a => Files(a.I("ClientID")).Count(),
            ["findFilebyClientID"] = a => File(a.I("ClientID"), a.S("fileNo")) != null,
            ["GetFileNumbersByClientNo"] = a => Masters(IdOfClientNo(a.S("CompanyID"))).Select(m => m.FILENO).ToArray(),
            ["UpdateFileNumber"] = a => { var f = File(a.I("ClientID"), a.S("currentFileNo")); return f != null && SaveFile(a.I("ClientID"), a.S("newFileNo"), new JObject(), a.S("currentFileNo")) > 0; },
            ["UpdateFileStatus"] = a =>
            {
                var f = File(a.I("ClientID"), a.S("currentFileNo"));
                if (f == null) return false;
                Master(f.Data).Set("FILESTATUS", a.S("FileStatus"));
                Store.Save(f);
                return true;
            },
            ["deleteFullFileInfoByClientIDAndFileNo"] = a => { var f = File(a.I("ClientID"), a.S("FileNo")); return f != null && Store.Delete(f); },
            ["GetPropertyListByCCMasterID"] = a => Part(a, "Property"),
            ["GetPropertyByCCMasterID"] = a => Part(a, "Property"),
            ["GetSinglePropertyByCCMasterID"] = a => Part(a, "Property"),
            ["GetBSInfoByCCMasterID"] = a => Part(a, "BSInfo"),
            ["GetBSCorpByCCMasterID"] = a => Part(a, "Bscorp"),
            ["GetCritItemsByCCMasterID"] = a => Part(a, "CritItems"),
            ["GetExistingMortgagesByCCMasterID"] = a => Part(a, "ExistMtg"),
            ["GetDeedsByCCMasterID"] = a => Part(a, "Deeds"),
            ["GetNotesForFileByCCMasterID"] = a => Part(a, "FileNote"),
            ["GetDisclosureByFile"] = a => Part(a, "Disclosure"),
            ["GetDisclosureItemsByFileNo"] = a => Part(a, "DiscItems"),
            ["GetParcelByCCMasterID"] = a => Part(a, "Parcel"),
            ["GetTICommitForACCMasterID"] = a => Part(a, "TiCommit"),
            ["GetTILenderForACCMasterID"] = a => Part(a, "TiLender"),
            ["GetTIOwnerForACCMasterID"] = a => Part(a, "TiOwner"),
            ["GetTIEndorsementListForACCMasterID"] = a => Part(a, "TiEndorsement"),
            ["SetDatafileCallstatus"] = a => SetSetting("filesettings", a.L("CCMasterID"), "dataFileCallStatus", a.B("dataFileCallStatus")),
            ["GetDatafileCallstatus"] = a => { var v = Setting("filesettings", a.L("CCMasterID"), "dataFileCallStatus"); return v != null && (bool)v; },

            // document records
            ["AddDocumentMetaData"] = a => AddDocument(a.O<tblDocument>("doc"), a.I("ClientID"), true),
            ["AddDocumentMetaDataWithTimestamp"] = a => AddDocument(a.O<tblDocument>("doc"), a.I("ClientID"), false),
            ["GetDocumentByDocID"] = a => { var d = Document(a.L("DocId"), a.I("ClientID")); return d == null ? null : Docs(new[] { d })[0]; },
            ["GetDocumentByDocName"] = a => Docs(Documents(a.I("ClientID"), a.L("ccMasterID")).Where(d => d.Data.Is("DocumentName", a.S("documentName")))).LastOrDefault(),
            ["GetDocumentsByCCMasterID"] = a => Docs(Documents(a.I("ClientID"), a.L("ccMasterID")).Where(d => a.S("DocType") == "" || d.Data.Is("DocType", a.S("DocType")))),
            ["GetDocumentsByCCMasterIDAndStorageLocation"] = a => Docs(Documents(a.I("ClientID"), a.L("ccMasterID"))
                .Where(d => (a.S("DocType") == "" || d.Data.Is("DocType", a.S("DocType"))) && d.Data.Is("CloudStorageLocation", a.S("storageLocation")))),
            ["GetDocumentsByCCMasterIDAndDocTypes"] = a => Docs(Documents(a.I("ClientID"), a.L("ccMasterID")).Where(d => a.List("DocTypes").Contains(d.Data.Str("DocType"), StringComparer.OrdinalIgnoreCase))),
            ["GetDocumentsByCCMasterIDAndDocTypesAndStorageLocation"] = a => Docs(Documents(a.I("ClientID"), a.L("ccMasterID"))
                .Where(d => a.List("DocTypes").Contains(d.Data.Str("DocType"), StringComparer.OrdinalIgnoreCase) && d.Data.Is("CloudStorageLocation", a.S("storageLocation")))),
            ["GetCPLJacketDocumentsByCCMasterID"] = a =>
            {
                var ids = CplJackets(a.L("ccMasterID"), a.I("ClientID")).SelectMany(j => new[] { j.Data.Num("DocumentId"), j.Data.Num("secondDocID") }).ToList();
                return Docs(Documents(a.I("ClientID"), a.L("ccMasterID")).Where(d => ids.Contains(d.Data.Num("DocumentID"))));
            },
            ["GetDocumentTypesForACCMasterID"] = a => Documents(a.I("ClientID"), a.L("CCMasterID")).Select(d => d.Data.Str("DocType")).Distinct().ToArray(),
            ["GetDocumentIDByStorageID"] = a => { var d = Store.Where("documents", x => x.Num("ClientID") == IdOfClientNo(a.S("ClientNo")) && x.Num("StorageID") == a.L("storageId")).FirstOrDefault(); return d == null ? 0L : d.Data.Num("DocumentID"); },
            ["GetDocumentDetailsByStorageID"] = a => Docs(Store.Where("documents", x => x.Num("ClientID") == IdOfClientNo(a.S("ClientNo")) && x.Num("StorageID") == a.L("storageId"))).FirstOrDefault(),
            ["UpdateTblDocumentChangeDocumentType"] = a => UpdateDocument(a, "DocumentType", a.S("documentType")),
            ["UpdateTblDocumentShowDocumentToExternalUser"] = a => UpdateDocument(a, "ShowDocumentToExternalUser", a.B("showDocumentToExternalUser")),
            ["UpdateTblDocumentMakeDocumentActiveOrInactive"] = a => UpdateDocument(a, "Active", a.B("activeorinactive")),
            ["UpdateTblDocumentChangeDocumentName"] = a => UpdateDocument(a, "DocumentName", a.S("documentNewName"), "DocumentExtn", a.S("documentNewExtension"), "ModifiedDateTime", DateTime.Now),
            ["UpdateTblDocumentChangeSecondaryName"] = a => UpdateDocument(a, "DocumentNameAfterRenaming", a.S("documentNewSecondaryName")),
            ["UpdateDocumentSizeByDocumentID"] = a => UpdateDocument(a, "FileSize", a.L("documentSize"), "ModifiedDateTime", DateTime.Now),
            ["UpdateDocumentByDocumentID"] = a => UpdateDocument(a, "FileSize", a.L("documentSize"), "CreatedBy", a.S("createdBy"), "UploadedByUsername", a.S("uploadedByUserName"), "CreatedDateTime", a["createdDateTime"]),
            ["UpdateDocumentDateTime"] = a => UpdateDocument(a, "ModifiedDateTime", DateTime.Now),
            ["DeleteTblDocument"] = a => { var d = Document(a.L("documentID"), a.I("ClientID")); return d != null && Store.Delete(d); },
            ["markAsDeleteForADocumentByStorageID"] = a => Store.Where("documents", d => d.Num("ClientID") == a.I("ClientID") && d.Num("StorageID") == a.L("StorageID")).ToList().Count(d => Store.Delete(d)) > 0,

            // who may see a document or a file
            ["AddDocumentViewersByDocumentID"] = a => { AddViewers("documentviewers", a, new JObject { ["ClientID"] = a.I("ClientID"), ["DocumentID"] = a.L("documentID") }); return null; },
            ["AddDocumentViewersByDocumentIDWithDetails"] = a =>
            {
                var doc = Document(a.L("documentID"), a.I("ClientID"));
                AddViewers("documentviewers", a, new JObject { ["ClientID"] = a.I("ClientID"), ["DocumentID"] = a.L("documentID"), ["CreatedBy"] = a.S("createdBy"), ["FileNo"] = a.S("fileNumber"), ["CCMasterID"] = doc == null ? 0 : doc.Data.Num("CCMasterId") });
                return null;
            },
            ["GetViewersForADocumentID"] = a => Viewers("documentviewers", "DocumentID", a.L("documentId"), IdOfClientNo(a.S("ClientNo"))).Select(v => v.Data.Str("ViewableBy")).ToArray(),
            ["GetDocumentViewableByDocumentID"] = a => Of<tblDocumentViewableBy>(Viewers("documentviewers", "DocumentID", a.L("documentID"), a.I("ClientID"))),
            ["DeleteDocumentViewersByDocumentID"] = a => DeleteViewers("documentviewers", "DocumentID", a, a.L("documentID"), false),
            ["AddInformantLiteDocumentViewersByDocumentID"] = a => { AddViewers("informantlitedocumentviewers", a, new JObject { ["ClientID"] = a.I("ClientID"), ["DocumentID"] = a.L("documentID") }); return null; },
            ["GetInformantLiteDocumentViewableByDocumentID"] = a => Of<tblDocumentViewableBy>(Viewers("informantlitedocumentviewers", "DocumentID", a.L("documentID"), a.I("ClientID"))),
            ["DeleteInformantLiteDocumentViewersByDocumentID"] = a => DeleteViewers("informantlitedocumentviewers", "DocumentID", a, a.L("documentID"), false),
            ["AddInformantFileViewableByCCMasterID"] = a => { AddViewers("informantfileviewers", a, new JObject { ["ClientID"] = a.I("ClientID"), ["CCMasterId"] = a.L("ccMasterID") }); return null; },
            ["GetInformantFileViewableByCCMasterID"] = a => Of<tblInformantFileViewableBy>(Viewers("informantfileviewers", "CCMasterId", a.L("ccMasterID"), a.I("ClientID"))),
            ["DeleteInformantFileViewableByCCMasterID"] = a => DeleteViewers("informantfileviewers", "CCMasterId", a, a.L("ccMasterID"), false),
            ["DeleteInformantFileViewableByViewerListByCCMasterID"] = a => DeleteViewers("informantfileviewers", "CCMasterId", a, a.L("ccMasterID"), true),
            ["AddInformantLiteFileViewableByCCMasterID"] = a => { AddViewers("informantlitefileviewers", a, new JObject { ["ClientID"] = a.I("ClientID"), ["CCMasterId"] = a.L("ccMasterID") }); return null; },
            ["GetInformantLiteFileViewableByCCMasterID"] = a => Of<tblInformantLiteFileViewableBy>(Viewers("informantlitefileviewers", "CCMasterId", a.L("ccMasterID"), a.I("ClientID"))),
            ["DeleteInformantLiteFileViewableByCCMasterID"] = a => DeleteViewers("informantlitefileviewers", "CCMasterId", a, a.L("ccMasterID"), false),
            ["DeleteInformantLiteFileViewableByViewerListByCCMasterID"] = a => DeleteViewers("informantlitefileviewers", "CCMasterId", a, a.L("ccMasterID"), true),

            // CPLs and policy jackets
            ["InsertIntoTblCPLJacket"] = AddCplJacket,
            ["InsertIntoTblCPLJacketWithUseCPLAddress"] = AddCplJacket,
            ["InsertIntoTblCPLJackettwoDocuments"] = AddCplJacket,
            ["InsertIntoTblCPLJacketWithSuffixAndName"] = AddCplJacket,
            ["InsertIntoTblCPLJacketWithCheckNumber"] = AddCplJacket,
            ["insertIntoTblCPLJacketWithRequestResponse"] = AddCplJacket,
            ["GetCPLsByUnderwriterAndCCMasterID"] = a => CplJacketsOf(a, true),
            ["GetJacketsByUnderwriterAndCCMasterID"] = a => CplJacketsOf(a, false),
            ["getCPLsBetweenDates"] = a => CplJacketsBetween(a, true, false),
            ["getJacketsBetweenDates"] = a => CplJacketsBetween(a, false, false),
            ["getCPLsBetweenDatesByClient"] = a => CplJacketsBetween(a, true, true),
            ["getJacketsBetweenDatesByClient"] = a => CplJacketsBetween(a, false, true),
            ["GetCPLJacketDataByCCMasterIDAndPolicyID"] = a => Of<tblCPLJacket>(CplJackets(a.L("ccmasterid"), a.I("clientid")).Where(j => j.Data.Is("PolicyId", a.S("policyID")))).LastOrDefault(),
            ["GetCPLJacketDataByCCMasterIDAndPolicyNumber"] = a => Of<tblCPLJacket>(CplJackets(a.L("ccmasterid"), a.I("clientid")).Where(j => j.Data.Is("PolicyNumber", a.S("policyNumber")))).LastOrDefault(),
            ["UpdateTblCPLJacketByCCMasterIDAndCPLJacketID"] = a => UpdateCplJacket(a, "Id", a.S("CPLJacketID"), "status", a.S("status")),
            ["UpdateTblCPLJacketByCCMasterIDAndNumber"] = a => UpdateCplJacket(a, "PolicyNumber", a.S("policyNumber"), "status", a.S("status")),
            ["doesCPLJacketAlreadyHaveACheckNumber"] = a => CplJackets(a.L("CCMasterID"), a.I("ClientID")).Any(j => j.Data.Is("UnderWriter", a.S("partner")) && j.Data.Str("CheckNumber") != ""),
            ["FilesWithAValidCPL"] = a => FilesWith(a, true),
            ["FilesWithAValidJacket"] = a => FilesWith(a, false),

            // a partner's credentials kept for a user
            ["SaveCollabcredentials"] = a => { SaveCollabCredential(a.I("ClientID"), a.S("UserID"), a.S("CollabAgentName"), a.S("userName"), a.S("Password"), a.S("APIKey")); return true; },
            ["GetCollabCredentials"] = a => { var c = CollabCredential(a.I("ClientID"), a.S("UserID"), a.S("CollabAgentName")); return c == null ? null : Store.ToType(c.Data, typeof(welteTix.ccLink.tblCollaborationUserCredential)); },
            ["GetCollabCredentialsForStoredCredentials"] = a => { var c = CollabCredential(a.I("ClientID"), a.S("UserID"), a.S("CollabAgentName")); return c == null ? null : Store.ToType(c.Data, typeof(welteTix.ccLink.tblCollaborationUserCredential)); },
            ["GetCollabCredPassword"] = a => { var c = Store.Get("collabcredentials", a.S("CollaCredsID")); return c == null ? null : c.Data.Str("CollabPassword"); },

            // settings
            ["InsertOrUpdateInToPersonalSettings"] = a =>
            {
                var row = Settings("personalsettings", a.S("UserId"));
                row.Data.Set("UserId", a.S("UserId"));
                row.Data.Set("NumberOfOpenFiles", a.I("NumberOfOpenFiles"));
                row.Data.Set("ReceiveEmailNotification", a.B("receiveEmailNotification"));
                row.Data.Set("ReceiveTextNotification", a.B("receiveTextNotification"));
                Store.Save(row);
                return "Success";
            },
            ["GetUserPersonalSettings"] = a => { var row = Store.Get("personalsettings", a.S("UserId")); return row == null ? null : Store.ToType(row.Data, typeof(UserPersonalSetting)); },
            ["InsertOrUpdateIntoOfficeSettings"] = a =>
            {
                var key = a.I("ClientID") + "-" + a.S("UserId");
                SetSetting("officesettings", key, "UserFileGroupName", a.S("UserFileGroupName"));
                SetSetting("officesettings", key, "numberOfMyFiles", a.S("numberOfMyFiles"));
                return "Success";
            },
            ["GetUserFileGroupNameFromOfficeSettings"] = a => { var v = Setting("officesettings", a.I("ClientId") + "-" + a.S("UserId"), "UserFileGroupName"); return v == null ? null : v.ToString(); },
            ["UpdateUseCurrentOrClosingDateInOfficeSettings"] = a => SetSetting("clientsettings", a.I("ClientID"), "CurrentOrClosingDate", a.S("CurrentOrClosingDate")),
            ["GetUseCurrentOrClosingDateInOfficeSettings"] = a => { var v = Setting("clientsettings", a.I("ClientID"), "CurrentOrClosingDate"); return v == null ? null : v.ToString(); },

            // bulletin notes on a file
            ["AddBulletinMessage"] = a =>
            {
                Store.Add("bulletins", "id", new JObject { ["ClientID"] = a.I("ClientID"), ["CCMasterID"] = a.L("ccMasterID"), ["BulletinMessage"] = a.S("message"), ["PostedBy"] = a.S("messageAddedBy"), ["CreatedDate"] = DateTime.Now });
                return true;
            },
            ["GetBulletinMessage"] = a => Of<uspGetBulletinMessageAndCreatingUserByCCMasterID_Result>(Store.Where("bulletins", b => b.Num("ClientID") == a.I("ClientID") && b.Num("CCMasterID") == a.L("ccMasterID"))),
        };
    }
}
