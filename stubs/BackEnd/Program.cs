// Plain stand-in for the product's back end, which can't be had: one HttpListener on the address in
// BackEnd.exe.config (http://127.0.0.1:5080/) serving
//   /TelteNex.svc  the TelteNex WCF service (SOAP 1.1, basicHttpBinding, contract ccLink.ITelteNex): Soap, TelteNex
//   /WCFAtoms.svc  the WCFAtoms service (SOAP 1.1, contract WCFAtoms.IWCFAtoms): Soap, WCFAtoms.cs
//   /api/          the BrariZaAPI web API (JSON; no answer is an empty body): BrariZa
//   /Sytato.asmx   Sytato's order web service (SOAP 1.1, contract Sytato.WebServicesSoap): Sytato
//   /weblink/      the WebLink pages: a plain page saying there are none here
// over a store folder given on the command line (Store). Usage: mono bin/BackEnd.exe <store folder> [address]
// (the address, e.g. http://127.0.0.1:5181/, replaces the configured one).
// Each request is logged on the console with what it was answered.
using System;
using System.Configuration;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace BackEnd
{
    public static class Program
    {
        /// <summary>The address listened on (ends with '/').</summary>
        public static string Address;

        public static int Main(string[] args)
        {
            if (args.Length < 1 || args.Length > 2)
            {
                Console.Error.WriteLine("usage: mono BackEnd.exe <store folder> [address]");
                return 1;
            }
            TelteNex.Store = new Store(args[0]);
            var address = Address = args.Length > 1 ? args[1] : ConfigurationManager.AppSettings["Address"] ?? "http://127.0.0.1:5080/";
            var listener = new HttpListener();
            listener.Prefixes.Add(address);
            listener.Start();
            Console.WriteLine("back end stand-in on " + address + ", store " + TelteNex.Store.Root);
            while (true)
            {
                var context = listener.GetContext();
                try
                {
                    Serve(context);
                }
                catch (Exception ex)
                {
                    Console.Error.WriteLine(context.Request.Url + ": " + ex);
                    try { Reply(context, 500, "text/plain", ex.Message); } catch (Exception) { }
                }
            }
        }

        private static void Serve(HttpListenerContext context)
        {
            var request = context.Request;
            var path = request.Url.AbsolutePath;
            string body;
            using (var reader = new StreamReader(request.InputStream, Encoding.UTF8))
                body = reader.ReadToEnd();

            if (path.Equals("/TelteNex.svc", StringComparison.OrdinalIgnoreCase) && request.HttpMethod == "POST")
            {
                bool fault;
                string op = null;
                var answered = false;
                var envelope = Soap.Handle(request.Headers["SOAPAction"], body, (o, a) =>
                {
                    op = o;
                    var result = TelteNex.Answer(o, a);
                    answered = result != null;
                    return result;
                }, out fault);
                Console.WriteLine("SOAP " + op + (fault ? " fault" : answered ? "" : " (empty)"));
                Reply(context, fault ? 500 : 200, "text/xml; charset=utf-8", envelope);
            }
            else if (path.Equals("/WCFAtoms.svc", StringComparison.OrdinalIgnoreCase) && request.HttpMethod == "POST")
            {
                bool fault;
                string op = null;
                var envelope = Soap.Handle(request.Headers["SOAPAction"], body, (o, a) =>
                {
                    var result = TelteNex.AtomsAnswer(op = o, a);
                    var token = result as welteTix.WCFAtoms.msToken;
                    if (token != null) op += " " + token.Command + " -> " + token.ResultsNumber + (token.ResultsNumber == "-1" ? " " + token.ResultsDescription : "");
                    return result;
                }, out fault, typeof(welteTix.WCFAtoms.IWCFAtoms));
                Console.WriteLine("WCFAtoms " + op + (fault ? " fault" : ""));
                Reply(context, fault ? 500 : 200, "text/xml; charset=utf-8", envelope);
            }
            else if (path.StartsWith("/WCFAtoms.svc/atoms/", StringComparison.OrdinalIgnoreCase))
            {
                // An atom's content, for the document links the partners' orders carry.
                var atom = TelteNex.Store.Get("atoms", path.Substring(20));
                Console.WriteLine("GET " + path + (atom == null ? " -> 404" : ""));
                if (atom == null) Reply(context, 404, "text/plain", "not found");
                else Reply(context, 200, "application/pdf", Convert.FromBase64String(atom.Data.Str("VBlob")));
            }
            else if (System.Text.RegularExpressions.Regex.IsMatch(path, "^/api/auth/tokens/[^/]+/consume$", System.Text.RegularExpressions.RegexOptions.IgnoreCase))
            {
                // A token from token/acquire opens the WebLink page (here the plain one), once.
                var used = BrariZa.ConsumeToken(path.Split('/')[4]);
                Console.WriteLine("GET " + path + (used ? " -> /weblink/" : " -> 404"));
                if (used) context.Response.Redirect("/weblink/");
                Reply(context, used ? 302 : 404, "text/plain", used ? "" : "no such token");
            }
            else if (path.Equals("/Sytato.asmx", StringComparison.OrdinalIgnoreCase) && request.HttpMethod == "POST")
            {
                bool fault;
                var envelope = Sytato.Handle(request.Headers["SOAPAction"], body, out fault);
                Reply(context, fault ? 500 : 200, "text/xml; charset=utf-8", envelope);
            }
            else if (path.StartsWith("/api/", StringComparison.OrdinalIgnoreCase))
            {
                var route = Uri.UnescapeDataString(path.Substring(5));
                var args = new Args();
                foreach (var key in request.QueryString.AllKeys.Where(k => k != null)) args[key] = request.QueryString[key];
                if (body.Trim().Length > 0)
                {
                    JToken posted = null;
                    try { posted = Store.ParseAny(body); } catch (JsonException) { }
                    if (posted is JObject || posted is JArray) args["$body"] = posted;
                    if (posted is JObject)
                    {
                        foreach (var p in ((JObject)posted).Properties())
                            args[p.Name] = p.Value is JValue ? ((JValue)p.Value).Value : p.Value;
                    }
                }
                var answer = BrariZa.Answer(route, args);
                var json = answer.Type == JTokenType.Null ? "" : answer.ToString(Formatting.None);
                Console.WriteLine(request.HttpMethod + " /api/" + route + " -> " + (json == "" ? "(empty)" : Shorten(json)));
                Reply(context, 200, "application/json; charset=utf-8", json);
            }
            else if (path.StartsWith("/weblink", StringComparison.OrdinalIgnoreCase))
            {
                Console.WriteLine("GET " + request.Url.PathAndQuery);
                Reply(context, 200, "text/html; charset=utf-8", "<html><body><p>The WebLink pages are not part of the back end stand-in.</p></body></html>");
            }
            else
            {
                Console.WriteLine(request.HttpMethod + " " + path + " -> 404");
                Reply(context, 404, "text/plain", "not found");
            }
        }

        private static string Shorten(string text)
        {
            return text.Length <= 120 ? text : text.Substring(0, 117) + "...";
        }

        private static void Reply(HttpListenerContext context, int status, string contentType, string text)
        {
            Reply(context, status, contentType, Encoding.UTF8.GetBytes(text));
        }

        private static void Reply(HttpListenerContext context, int status, string contentType, byte[] bytes)
        {
            context.Response.StatusCode = status;
            context.Response.ContentType = contentType;
            context.Response.ContentLength64 = bytes.Length;
            // Every answer closes its connection. Mono's listener closes a kept-alive connection that
            // stays idle 15 s (it answers "Keep-Alive: timeout=15"), while a program's client keeps it
            // for reuse up to 100 s: a call sent on it as it closes waited out its whole timeout (60 s).
            context.Response.KeepAlive = false;
            context.Response.OutputStream.Write(bytes, 0, bytes.Length);
            context.Response.Close();
        }
    }
}
