// STAND-IN, not the vendor's service: a small local replacement for the vendor's "Service1Soap"
// web service (srv_mail.asmx; SOAP 1.1, document/literal wrapped, namespace http://tempuri.org/)
// that 004, 005 and 006 call. It listens on http://127.0.0.1:<Port>/srv_mail.asmx only (Port from
// SoapStandIn.exe.config, default 8731), accepts and ignores the AuthHeader SOAP header, and
// answers the operations in the Operations table. Every licence or registration question is
// refused with a typed "no" (false, 0, an empty record), never a fault; an unknown operation
// gets a soap:Fault. It stops on SIGTERM or SIGINT.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.IO;
using System.Net;
using System.Text;
using System.Threading;
using System.Xml;
using Mono.Unix;
using Mono.Unix.Native;

namespace SoapStandIn
{
    static class Program
    {
        const string Tns = "http://tempuri.org/";
        const string SoapNs = "http://schemas.xmlsoap.org/soap/envelope/";
        const string EmptyManInfo = "<rlri /><rlai /><nou>0</nou>";

        /// <summary>
        /// Operation name -> handler. A handler gets the request's operation element (parameters
        /// are its child elements in namespace Tns) and returns the inner XML of &lt;OpResult&gt;,
        /// or null for an operation without a result. Requests are served one at a time.
        /// </summary>
        static readonly Dictionary<string, Func<XmlElement, string>> Operations = new Dictionary<string, Func<XmlElement, string>>
        {
            // Licence and registration: always refused.
            { "GetActiveYear", op => "<_Year>0</_Year><_NoOfUser>0</_NoOfUser>" },
            { "CheckLastRegistration", op => "false" },
            { "CheckCDKey", op => "false" },
            { "getMan", op => EmptyManInfo },
            { "getManNew", op => EmptyManInfo },
        };

        static int Main()
        {
            int port;
            if (!int.TryParse(ConfigurationManager.AppSettings["Port"], out port))
                port = 8731;

            HttpListener listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            Console.WriteLine("SoapStandIn: listening on http://127.0.0.1:" + port + "/srv_mail.asmx");
            new Thread(() => Serve(listener)) { IsBackground = true }.Start();

            UnixSignal.WaitAny(new[] { new UnixSignal(Signum.SIGTERM), new UnixSignal(Signum.SIGINT) });
            listener.Close();
            Console.WriteLine("SoapStandIn: stopped");
            return 0;
        }

        static void Serve(HttpListener listener)
        {
            while (true)
            {
                HttpListenerContext context;
                try
                {
                    context = listener.GetContext();
                }
                catch (Exception)
                {
                    return; // listener closed
                }
                try
                {
                    Answer(context);
                }
                catch (Exception ex)
                {
                    Console.WriteLine("SoapStandIn: " + ex.Message);
                }
            }
        }

        static void Answer(HttpListenerContext context)
        {
            HttpListenerResponse response = context.Response;
            if (!string.Equals(context.Request.Url.AbsolutePath, "/srv_mail.asmx", StringComparison.OrdinalIgnoreCase))
            {
                Send(response, 404, "text/plain", "Not found");
                return;
            }
            if (context.Request.HttpMethod != "POST")
            {
                Send(response, 405, "text/plain", "POST a SOAP 1.1 request");
                return;
            }

            string name = "";
            try
            {
                XmlDocument request = new XmlDocument();
                request.XmlResolver = null;
                using (Stream body = context.Request.InputStream)
                    request.Load(body);
                XmlNamespaceManager ns = new XmlNamespaceManager(request.NameTable);
                ns.AddNamespace("soap", SoapNs);
                XmlElement op = null;
                XmlNode soapBody = request.SelectSingleNode("/soap:Envelope/soap:Body", ns);
                if (soapBody != null)
                    foreach (XmlNode node in soapBody.ChildNodes)
                        if (node is XmlElement) { op = (XmlElement)node; break; }
                if (op == null)
                    throw new XmlException("no SOAP 1.1 body");
                name = op.LocalName;

                Func<XmlElement, string> handler;
                if (op.NamespaceURI != Tns || !Operations.TryGetValue(name, out handler))
                {
                    Console.WriteLine("SoapStandIn: " + name + " -> fault (unknown operation)");
                    SendFault(response, "soap:Client", "Unknown operation: " + op.NamespaceURI + " " + name);
                    return;
                }
                string result = handler(op);
                Console.WriteLine("SoapStandIn: " + name + " -> " + result);
                Send(response, 200, "text/xml; charset=utf-8", Envelope(
                    "<" + name + "Response xmlns=\"" + Tns + "\">"
                    + (result == null ? "" : "<" + name + "Result>" + result + "</" + name + "Result>")
                    + "</" + name + "Response>"));
            }
            catch (XmlException ex)
            {
                SendFault(response, "soap:Client", "Bad SOAP request: " + ex.Message);
            }
            catch (Exception ex)
            {
                SendFault(response, "soap:Server", name + ": " + ex.Message);
            }
        }

        static string Envelope(string body)
        {
            return "<?xml version=\"1.0\" encoding=\"utf-8\"?>"
                + "<soap:Envelope xmlns:soap=\"" + SoapNs + "\" xmlns:xsi=\"http://www.w3.org/2001/XMLSchema-instance\" xmlns:xsd=\"http://www.w3.org/2001/XMLSchema\">"
                + "<soap:Body>" + body + "</soap:Body></soap:Envelope>";
        }

        static void SendFault(HttpListenerResponse response, string code, string text)
        {
            Send(response, 500, "text/xml; charset=utf-8", Envelope(
                "<soap:Fault><faultcode>" + code + "</faultcode><faultstring>"
                + System.Security.SecurityElement.Escape(text) + "</faultstring></soap:Fault>"));
        }

        static void Send(HttpListenerResponse response, int status, string contentType, string text)
        {
            byte[] bytes = new UTF8Encoding(false).GetBytes(text);
            response.StatusCode = status;
            response.ContentType = contentType;
            response.ContentLength64 = bytes.Length;
            response.OutputStream.Write(bytes, 0, bytes.Length);
            response.Close();
        }
    }
}
