// Part of the plain stand-in for the product's back end: the WCFAtoms service (/WCFAtoms.svc, SOAP 1.1,
// contract WCFAtoms.IWCFAtoms) that 008 and 010 call, over the same store as the TelteNex side. Its one
// working operation, _Tokenize, carries a command in an msToken and answers in the token it sends back:
//   GetAtomBy "@CCLinks"  the signed-in user's link atom (its AtomID is the user's WebLink id)
//   CCMasterPut           Token = file number, Args = the file's tables (msTokenMaster as XML): stored as
//                         that closing file of the client (files/<CCMasterID>.json); answers its CCMasterID
//   GetAtomsByKeyType     Args "client,file^-4^...": the file's document atoms (without their content)
//   GetAnAtom             Args = an atom's Seed: that atom with its content (VBlob)
// Results are msTokenAtoms written with the XmlSerializer, as the callers read them; ResultsNumber -1 is a
// failure, told in ResultsDescription and Results. Every command first signs the token's user in (users/).
// The client is the one whose ClientNo has the digits of the token's CompanyId, else the user's ClientId.
// Atoms: atoms/<Seed>.json { Seed, AtomID, ClientID, CCMasterID, Description, VBlob (base64), VDateTime },
// made by the partners' CPL and jacket routes (BrariZa.CplJackets.cs) for the documents they return;
// GET /WCFAtoms.svc/atoms/<Seed> serves an atom's content (the links in GarbeTix's completed orders).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Security.Cryptography;
using System.Text;
using System.Text.RegularExpressions;
using System.Xml.Serialization;
using Newtonsoft.Json.Linq;
using welteTix.WCFAtoms;

namespace BackEnd
{
    public static partial class TelteNex
    {
        /// <summary>Answers a WCFAtoms operation: _Tokenize works its command, _Echo echoes; the rest are empty.</summary>
        public static object AtomsAnswer(string op, Args a)
        {
            if (op == "_Echo") return a.S("msg");
            if (op != "_Tokenize") return null;
            var token = a.O<msToken>("token") ?? new msToken();
            try
            {
                Tokenize(token);
            }
            catch (Exception ex)
            {
                Fail(token, ex.Message);
            }
            return token;
        }

        private static void Fail(msToken token, string why)
        {
            token.ResultsNumber = "-1";
            token.ResultsDescription = why;
            token.Results = why;
        }

        private static void Tokenize(msToken token)
        {
            var user = BrariZa.User(token.UserName ?? "");
            if (user == null || user.Str("Password") == "" || user.Str("Password") != (token.Password ?? ""))
            {
                Fail(token, user == null ? "Invalid User Credentials" : "Invalid Password");
                return;
            }
            var clientId = AtomsClient(token.CompanyId, user);
            switch (token.Command)
            {
                case "GetAtomBy":
                    if ((token.Args ?? "").Trim() != "@CCLinks") { Fail(token, "No atom " + token.Args); return; }
                    // The user's link id: the same for the same user, whatever the call.
                    var id = new Guid(MD5.Create().ComputeHash(Encoding.UTF8.GetBytes("CCLinks:" + user.Str("Email").ToLowerInvariant())));
                    Results(token, 1, new msTokenAtoms { atom = new Atom { AtomID = id, Description = "@CCLinks", VString = user.Str("Email") } });
                    return;
                case "CCMasterPut":
                    var master = (msTokenMaster)new XmlSerializer(typeof(msTokenMaster)).Deserialize(new StringReader(token.Args ?? ""));
                    var fileNo = (token.Token ?? "").Trim().Length > 0 ? token.Token.Trim() : master.master == null ? "" : (master.master.FILENO ?? "").Trim();
                    if (fileNo == "" || clientId == 0) { Fail(token, fileNo == "" ? "No file number" : "No client for the company " + token.CompanyId); return; }
                    var parts = new JObject();
                    Part(parts, "CCMaster", master.master);
                    Part(parts, "Property", master.properties);
                    Part(parts, "BSInfo", master.bsinfoes);
                    Part(parts, "Bscorp", master.bscorps);
                    Part(parts, "Parcel", master.parcels);
                    Part(parts, "SetlChrg", master.setlchrgs);
                    Part(parts, "TiEndorsement", master.tiendorsements);
                    Part(parts, "TiCommit", master.ticommits);
                    Part(parts, "TiLender", master.tilenders);
                    Part(parts, "TiOwner", master.tiowners);
                    var ccMasterId = SaveFile(clientId, fileNo, parts);
                    token.ResultsNumber = ccMasterId.ToString(CultureInfo.InvariantCulture);
                    token.ResultsDescription = "";
                    return;
                case "GetAtomsByKeyType":
                    // "<client>,<file number>^<key type>^...": the key type -4 is a file's documents.
                    var fields = (token.Args ?? "").Split('^');
                    var key = fields[0];
                    var comma = key.IndexOf(',');
                    if (comma < 0 || fields.Length < 2 || fields[1].Trim() != "-4") { Fail(token, "No atoms of key " + token.Args); return; }
                    var file = File(AtomsClient(key.Substring(0, comma), user), key.Substring(comma + 1).Trim());
                    var atoms = file == null ? new Atom[0] : Store.Where("atoms", x => x.Num("CCMasterID") == long.Parse(file.Key) && x.Num("ClientID") == Master(file.Data).Num("ClientID"))
                        .Select(r => { var atom = (Atom)Store.ToType(r.Data, typeof(Atom)); atom.VBlob = null; return atom; }).ToArray();
                    Results(token, atoms.Length, new msTokenAtoms { atoms = atoms });
                    return;
                case "GetAnAtom":
                    var row = Store.Get("atoms", (token.Args ?? "").Trim());
                    if (row == null || row.Data.Num("ClientID") != clientId) { Fail(token, "No atom " + token.Args); return; }
                    Results(token, 1, new msTokenAtoms { atom = (Atom)Store.ToType(row.Data, typeof(Atom)) });
                    return;
                default:
                    Fail(token, "The back end stand-in has no command " + token.Command);
                    return;
            }
        }

        private static void Results(msToken token, int number, msTokenAtoms results)
        {
            var text = new StringWriter();
            new XmlSerializer(typeof(msTokenAtoms)).Serialize(text, results);
            token.Results = text.ToString();
            token.ResultsNumber = number.ToString(CultureInfo.InvariantCulture);
            token.ResultsDescription = "";
        }

        /// <summary>The client a company number names (its digits), else the user's.</summary>
        private static int AtomsClient(string companyId, JObject user)
        {
            var digits = Regex.Replace(companyId ?? "", "[^0-9]", "");
            var client = digits == "" ? null : Store.Where("clients", c => Regex.Replace(c.Str("ClientNo"), "[^0-9]", "") == digits).FirstOrDefault();
            return (int)(client != null ? client.Data.Num("ClientId") : user.Num("ClientId"));
        }

        /// <summary>Keeps a document's content as an atom of the file; answers its Seed.</summary>
        public static long AddAtom(int clientId, long ccMasterId, string description, byte[] content)
        {
            var data = new JObject
            {
                ["AtomID"] = Guid.NewGuid(), ["ClientID"] = clientId, ["CCMasterID"] = ccMasterId, ["Description"] = description,
                ["VBlob"] = Convert.ToBase64String(content), ["VType"] = -4, ["VDateTime"] = DateTime.Now
            };
            return long.Parse(Store.Add("atoms", "Seed", data).Key);
        }

        /// <summary>A part of the file in the TelteNex shape (FullFile's member): the same-named members, with
        /// 008's text for dates, "T"/"F" for flags and -1 for a missing number turned back into values.</summary>
        private static void Part(JObject parts, string member, object value)
        {
            var target = typeof(welteTix.ccLink.FullFile).GetProperty(member).PropertyType;
            var list = value as Array;
            if (list != null && list.Length == 0 || value == null) return;
            var element = target.IsArray ? target.GetElementType() : target;
            var records = (list == null ? new[] { value } : list.Cast<object>()).Select(v => Record(v, element)).ToList();
            parts[member] = target.IsArray ? (JToken)new JArray(records) : records[0];
        }

        private static JObject Record(object value, Type target)
        {
            var record = new JObject();
            foreach (var p in value.GetType().GetProperties().Where(p => p.Name != "ExtensionData" && p.GetIndexParameters().Length == 0))
            {
                var to = target.GetProperty(p.Name, BindingFlags.Public | BindingFlags.Instance | BindingFlags.IgnoreCase);
                if (to != null) record[to.Name] = Value(p.GetValue(value), Nullable.GetUnderlyingType(to.PropertyType) ?? to.PropertyType);
            }
            return record;
        }

        private static JToken Value(object v, Type t)
        {
            var text = v as string;
            if (v == null || text != null && t != typeof(string) && text.Trim() == "") return JValue.CreateNull();
            if (text != null && t == typeof(bool)) return text.Trim() == "T" || text.Trim().Equals("true", StringComparison.OrdinalIgnoreCase);
            DateTime date;
            if (text != null && t == typeof(DateTime))
                return DateTime.TryParse(text, CultureInfo.InvariantCulture, DateTimeStyles.None, out date) ? (JToken)date : JValue.CreateNull();
            if (v is decimal && (t == typeof(int) || t == typeof(long) || t == typeof(short)) && (decimal)v == -1) return JValue.CreateNull();
            try { return JToken.FromObject(t == typeof(string) || t.IsEnum ? v : Convert.ChangeType(v, t, CultureInfo.InvariantCulture)); }
            catch (Exception) { return JValue.CreateNull(); }
        }
    }
}
