// Part of the plain stand-in for the product's back end: the SOAP 1.1 side of the TelteNex service
// (basicHttpBinding, contract ccLink.ITelteNex). It takes the operation from the SOAPAction
// (http://tempuri.org/ITelteNex/<Op>), reads the arguments with the DataContractSerializer as the
// contract in welteTix declares them, asks TelteNex for the answer and writes <Op>Response by hand.
// An operation the stand-in has no answer for gets the empty response its contract allows: an empty
// list for a list, 0 or False for a number or a yes/no, otherwise no result element (Nothing).
// Another contract (Sytato's) is served the same way when its type is given; its unwrapped
// messages carry their one body member as the message's element.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.Serialization;
using System.ServiceModel;
using System.Text;
using System.Xml;
using System.Xml.Linq;

namespace BackEnd
{
    /// <summary>The arguments of a call, by name whatever their case, SOAP or REST alike.</summary>
    public sealed class Args
    {
        private readonly Dictionary<string, object> values = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);

        /// <summary>The operation's declared result (SOAP), for answers that take its shape.</summary>
        public Type Returns;

        public object this[string name]
        {
            get { object v; return values.TryGetValue(name, out v) ? v : null; }
            set { values[name] = value; }
        }

        public bool Has(string name) { return values.ContainsKey(name) && values[name] != null; }

        public string S(string name)
        {
            var v = this[name];
            return v == null ? "" : Convert.ToString(v, CultureInfo.InvariantCulture).Trim();
        }

        public long L(string name)
        {
            long n;
            return long.TryParse(S(name), NumberStyles.Integer, CultureInfo.InvariantCulture, out n) ? n : 0;
        }

        public int I(string name) { return (int)L(name); }

        public bool B(string name)
        {
            bool b;
            return bool.TryParse(S(name), out b) ? b : L(name) != 0;
        }

        public T O<T>(string name) where T : class { return this[name] as T; }

        public string[] List(string name)
        {
            var v = this[name] as IEnumerable;
            if (v == null || v is string) return new string[0];
            return v.Cast<object>().Select(x => Convert.ToString(x, CultureInfo.InvariantCulture)).ToArray();
        }
    }

    public static class Soap
    {
        public const string Tempuri = "http://tempuri.org/";
        private const string Envelope = "http://schemas.xmlsoap.org/soap/envelope/";

        private static readonly Dictionary<Type, Dictionary<string, MethodInfo>> contracts = new Dictionary<Type, Dictionary<string, MethodInfo>>();

        private static Dictionary<string, MethodInfo> Operations(Type contract)
        {
            lock (contracts)
            {
                Dictionary<string, MethodInfo> operations;
                if (!contracts.TryGetValue(contract, out operations))
                    contracts[contract] = operations = contract.GetMethods().Where(m => !m.Name.EndsWith("Async", StringComparison.Ordinal))
                        .ToDictionary(m => m.Name, StringComparer.Ordinal);
                return operations;
            }
        }

        /// <summary>Answers one SOAP request: the response envelope, and whether it is a fault. The contract
        /// is ITelteNex unless another (with its operations in the tempuri.org namespace) is given.</summary>
        public static string Handle(string soapAction, string body, Func<string, Args, object> answer, out bool fault, Type contract = null)
        {
            contract = contract ?? typeof(welteTix.ccLink.ITelteNex);
            fault = false;
            string op = null;
            try
            {
                var wrapper = XDocument.Parse(body).Descendants(XName.Get("Body", Envelope)).Elements().First();
                op = (soapAction ?? "").Trim('"');
                op = op.Length > 0 ? op.Substring(op.LastIndexOf('/') + 1) : wrapper.Name.LocalName;
                MethodInfo method;
                if (!Operations(contract).TryGetValue(op, out method))
                    throw new InvalidOperationException(contract.Name + " has no operation " + op);

                var args = new Args { Returns = method.ReturnType };
                var parameters = method.GetParameters();
                var request = parameters.Length == 1 ? MessageContract(parameters[0].ParameterType) : null;
                if (request != null && !request.IsWrapped)
                {
                    // An unwrapped message: its one body member is the element itself; its fields are the arguments.
                    var member = BodyMembers(parameters[0].ParameterType).First();
                    object value;
                    using (var reader = wrapper.CreateReader())
                        value = new DataContractSerializer(member.FieldType, wrapper.Name.LocalName, wrapper.Name.NamespaceName).ReadObject(reader);
                    args[member.Name] = value;
                    foreach (var f in member.FieldType.GetFields()) args[f.Name] = f.GetValue(value);
                }
                else if (request != null)
                {
                    foreach (var f in BodyMembers(parameters[0].ParameterType))
                        args[f.Name] = Read(wrapper, f.Name, f.FieldType);
                }
                else
                {
                    foreach (var p in parameters)
                        args[p.Name] = Read(wrapper, p.Name, p.ParameterType);
                }

                var result = answer(op, args);
                return Write(op, method.ReturnType, result);
            }
            catch (Exception ex)
            {
                fault = true;
                Console.Error.WriteLine("fault in " + op + ": " + ex);
                return "<s:Envelope xmlns:s=\"" + Envelope + "\"><s:Body><s:Fault><faultcode>s:Client</faultcode><faultstring xml:lang=\"en-US\">" +
                       System.Security.SecurityElement.Escape(ex.Message) + "</faultstring></s:Fault></s:Body></s:Envelope>";
            }
        }

        private static MessageContractAttribute MessageContract(Type t)
        {
            return t.GetCustomAttribute<MessageContractAttribute>();
        }

        private static IEnumerable<FieldInfo> BodyMembers(Type t)
        {
            return t.GetFields().Where(f => f.GetCustomAttribute<MessageBodyMemberAttribute>() != null)
                .OrderBy(f => f.GetCustomAttribute<MessageBodyMemberAttribute>().Order);
        }

        private static object Read(XElement wrapper, string name, Type type)
        {
            var element = wrapper.Elements().FirstOrDefault(e => e.Name.LocalName == name);
            if (element == null) return type.IsValueType ? Activator.CreateInstance(type) : null;
            using (var reader = element.CreateReader())
                return new DataContractSerializer(type, name, Tempuri).ReadObject(reader);
        }

        private static string Write(string op, Type returns, object result)
        {
            var sb = new StringBuilder();
            using (var xw = XmlWriter.Create(sb, new XmlWriterSettings { OmitXmlDeclaration = true }))
            using (var w = XmlDictionaryWriter.CreateDictionaryWriter(xw))
            {
                w.WriteStartElement("s", "Envelope", Envelope);
                w.WriteStartElement("s", "Body", Envelope);
                var response = MessageContract(returns);
                if (response != null && !response.IsWrapped)
                {
                    if (result == null) result = Activator.CreateInstance(returns);
                    foreach (var f in BodyMembers(returns))
                    {
                        var a = f.GetCustomAttribute<MessageBodyMemberAttribute>();
                        new DataContractSerializer(f.FieldType, a.Name ?? f.Name, a.Namespace ?? Tempuri).WriteObject(w, f.GetValue(result) ?? Activator.CreateInstance(f.FieldType));
                    }
                }
                else if (response != null)
                {
                    w.WriteStartElement((response.WrapperName ?? op + "Response").Trim(), Tempuri);
                    if (result == null) result = Activator.CreateInstance(returns);
                    foreach (var f in BodyMembers(returns))
                        new DataContractSerializer(f.FieldType, f.Name, Tempuri).WriteObject(w, f.GetValue(result));
                    w.WriteEndElement();
                }
                else
                {
                    w.WriteStartElement(op + "Response", Tempuri);
                    if (returns != typeof(void))
                    {
                        // Mono's WCF client can't take a missing value-type result: 0 or False is sent.
                        if (result == null && (IsList(returns) || returns.IsValueType)) result = Empty(returns);
                        if (result != null)
                            new DataContractSerializer(returns, op + "Result", Tempuri).WriteObject(w, result);
                    }
                    w.WriteEndElement();
                }
                w.WriteEndElement();
                w.WriteEndElement();
            }
            return sb.ToString();
        }

        private static bool IsList(Type t)
        {
            return t != typeof(string) && typeof(IEnumerable).IsAssignableFrom(t);
        }

        /// <summary>An empty list of the declared kind (an array, a Dictionary ...), or a value type's default.</summary>
        public static object Empty(Type t)
        {
            return t.IsArray ? Array.CreateInstance(t.GetElementType(), 0) : Activator.CreateInstance(t);
        }
    }
}
