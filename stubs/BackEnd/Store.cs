// Part of the plain stand-in for the product's back end: its store, a folder given on the command
// line holding one sub-folder per kind of record and one JSON file per record (<store>/<kind>/<key>.json).
// Records are plain JSON objects: a data contract's members as the programs send them, plus the
// keys the stand-in files them under (ClientID where the contract has none).
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Text;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public sealed class Row
    {
        public string Kind;
        public string Key;
        public JObject Data;
    }

    public sealed class Store
    {
        public static readonly JsonSerializer Json = JsonSerializer.Create(new JsonSerializerSettings
        {
            DateParseHandling = DateParseHandling.None,
            NullValueHandling = NullValueHandling.Include
        });

        private readonly string root;

        public Store(string root)
        {
            this.root = Path.GetFullPath(root);
            Directory.CreateDirectory(this.root);
        }

        public string Root { get { return root; } }

        private string Folder(string kind)
        {
            var folder = Path.Combine(root, kind);
            Directory.CreateDirectory(folder);
            return folder;
        }

        /// <summary>A key as a file name: letters, digits, '-', '.', '@' and '_' stay; the rest become '_'.</summary>
        public static string FileKey(string key)
        {
            var sb = new StringBuilder();
            foreach (var c in (key ?? "").Trim().ToLowerInvariant())
                sb.Append(char.IsLetterOrDigit(c) || c == '-' || c == '.' || c == '@' ? c : '_');
            return sb.Length == 0 ? "_" : sb.ToString();
        }

        public List<Row> All(string kind)
        {
            var rows = new List<Row>();
            foreach (var file in Directory.GetFiles(Folder(kind), "*.json"))
            {
                var key = Path.GetFileNameWithoutExtension(file);
                rows.Add(new Row { Kind = kind, Key = key, Data = Parse(File.ReadAllText(file)) });
            }
            long n;
            return rows.OrderBy(r => long.TryParse(r.Key, out n) ? n : long.MaxValue).ThenBy(r => r.Key, StringComparer.Ordinal).ToList();
        }

        public IEnumerable<Row> Where(string kind, Func<JObject, bool> test)
        {
            return All(kind).Where(r => test(r.Data));
        }

        public Row Get(string kind, string key)
        {
            var file = Path.Combine(Folder(kind), FileKey(key) + ".json");
            if (!File.Exists(file)) return null;
            return new Row { Kind = kind, Key = FileKey(key), Data = Parse(File.ReadAllText(file)) };
        }

        public Row Put(string kind, string key, JObject data)
        {
            var row = new Row { Kind = kind, Key = FileKey(key), Data = data };
            Save(row);
            return row;
        }

        public void Save(Row row)
        {
            File.WriteAllText(Path.Combine(Folder(row.Kind), row.Key + ".json"), row.Data.ToString(Formatting.Indented));
        }

        public bool Delete(Row row)
        {
            var file = Path.Combine(Folder(row.Kind), row.Key + ".json");
            if (!File.Exists(file)) return false;
            File.Delete(file);
            return true;
        }

        /// <summary>The next number for a kind whose records are filed under numbers (1 for the first).</summary>
        public long NextId(string kind)
        {
            long max = 0, n;
            foreach (var file in Directory.GetFiles(Folder(kind), "*.json"))
                if (long.TryParse(Path.GetFileNameWithoutExtension(file), out n) && n > max) max = n;
            return max + 1;
        }

        /// <summary>Adds a record under the next number, written into its id member.</summary>
        public Row Add(string kind, string idMember, JObject data)
        {
            var id = NextId(kind);
            data[idMember] = id;
            return Put(kind, id.ToString(), data);
        }

        /// <summary>Reads JSON text, keeping dates as the text they were written as.</summary>
        public static JToken ParseAny(string text)
        {
            using (var reader = new JsonTextReader(new StringReader(text)) { DateParseHandling = DateParseHandling.None })
                return JToken.Load(reader);
        }

        public static JObject Parse(string text)
        {
            return ParseAny(text) as JObject ?? new JObject();
        }

        public static JObject ToJson(object value)
        {
            return value == null ? new JObject() : JObject.FromObject(value, Json);
        }

        public static object ToType(JToken token, Type type)
        {
            if (token == null || token.Type == JTokenType.Null) return null;
            return token.ToObject(type, Json);
        }
    }

    /// <summary>Case-insensitive member access on a stored record.</summary>
    public static class Rec
    {
        public static JToken Get(this JObject o, string name)
        {
            var p = o.Property(name, StringComparison.OrdinalIgnoreCase);
            return p == null ? null : p.Value;
        }

        public static void Set(this JObject o, string name, object value)
        {
            var p = o.Property(name, StringComparison.OrdinalIgnoreCase);
            var token = value == null ? JValue.CreateNull() : JToken.FromObject(value, Store.Json);
            if (p == null) o[name] = token; else p.Value = token;
        }

        public static string Str(this JObject o, string name)
        {
            var t = o.Get(name);
            return t == null || t.Type == JTokenType.Null ? "" : t.ToString();
        }

        public static long Num(this JObject o, string name)
        {
            long n;
            return long.TryParse(o.Str(name), out n) ? n : 0;
        }

        public static bool Is(this JObject o, string name, object value)
        {
            return string.Equals(o.Str(name).Trim(), Convert.ToString(value, System.Globalization.CultureInfo.InvariantCulture).Trim(), StringComparison.OrdinalIgnoreCase);
        }
    }
}
