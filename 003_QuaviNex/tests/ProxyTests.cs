/*
 * Tests generated SOAP client proxies without a real service. The first test checks each proxy's
 * default URL; the others pass a proxy to Serve, which points it at a one-shot local HttpListener
 * that returns a canned SOAP body. Each such test then checks that the reply was deserialized into
 * the expected values and that the captured request carried the expected SOAPAction and parameter
 * elements.
 */
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading.Tasks;
using System.Web.Services.Protocols;
using Xunit;

namespace QuaviNex.Tests
{
    public class ProxyTests
    {
        [Fact]
        public void ProxiesConstructWithTheAddressesOfThisMachine()
        {
            // Each proxy's constructor sets its Url, so these checks catch any change to a default
            // endpoint.
            Assert.Equal("http://127.0.0.1/cfd/CFD.asmx", new mx.com.talverio.cfd.CFD().Url);
            Assert.Equal("http://127.0.0.1/demo/CFD.asmx", new mx.com.talverio.demo.CFD().Url);
            Assert.Equal("http://127.0.0.1/FacturaloPruebas/iSmarterwebWS", new FacturaloPruebas.iSmarterwebWS().Url);
            Assert.Equal("http://127.0.0.1/FacturaloProduccion/iSmarterwebWS", new FacturaloProduccion.iSmarterwebWS().Url);
        }

        [Fact]
        public void CfdPingReadsTheAnswer()
        {
            mx.com.talverio.cfd.CFD proxy = new mx.com.talverio.cfd.CFD();
            string result = null;
            // The lambda keeps the return value in a local, because Serve returns only the
            // captured request text.
            string request = Serve(proxy, "<PingResponse xmlns=\"https://cfd.talverio.com.mx\"><PingResult>pong</PingResult></PingResponse>",
                () => result = proxy.Ping("hola"));

            Assert.Equal("pong", result);
            // The SOAPAction header value is quoted, so the expected text includes the quotes.
            Assert.Contains("\"https://cfd.talverio.com.mx/Ping\"", request);
            Assert.Contains("<parametro1>hola</parametro1>", request);
        }

        [Fact]
        public void DemoDescargaPdfmReadsTheAnswer()
        {
            mx.com.talverio.demo.CFD proxy = new mx.com.talverio.demo.CFD();
            mx.com.talverio.demo.DescargaPDFResponse result = null;
            string request = Serve(proxy, "<DescargaPDFMResponse xmlns=\"https://cfd.talverio.com.mx\"><DescargaPDFMResult><correcto>true</correcto><cuenta>2</cuenta><Error>ninguno</Error></DescargaPDFMResult></DescargaPDFMResponse>",
                () => result = proxy.DescargaPDFM("usuario", "clave", new mx.com.talverio.demo.DescargaPDFS(), "k"));

            Assert.True(result.correcto);
            Assert.Equal(2, result.cuenta);
            Assert.Equal("ninguno", result.Error);
            Assert.Contains("\"https://cfd.talverio.com.mx/DescargaPDFM\"", request);
            Assert.Contains("<Usuario>usuario</Usuario>", request);
        }

        [Fact]
        public void FacturaloBalanceCuentaReadsTheAnswer()
        {
            // An rpc/encoded reply whose return element is empty but typed by xsi:type; it must
            // still deserialize to a RespuestaBalance object rather than null.
            string answer = "<ns1:BalanceCuentaResponse xmlns:ns1=\"urn:flo_api\" xmlns:xsi=\"http://www.w3.org/2001/XMLSchema-instance\" soap:encodingStyle=\"http://schemas.xmlsoap.org/soap/encoding/\"><return xsi:type=\"ns1:RespuestaBalance\"/></ns1:BalanceCuentaResponse>";
            FacturaloPruebas.iSmarterwebWS pruebas = new FacturaloPruebas.iSmarterwebWS();
            FacturaloProduccion.iSmarterwebWS produccion = new FacturaloProduccion.iSmarterwebWS();
            object first = null, second = null;

            string request = Serve(pruebas, answer, () => first = pruebas.BalanceCuenta("usuario", "clave"));
            // The second request is discarded; only the first proxy's request is inspected.
            Serve(produccion, answer, () => second = produccion.BalanceCuenta("usuario", "clave"));

            Assert.IsType<FacturaloPruebas.RespuestaBalance>(first);
            // IsType requires the exact type, so both proxies must yield the same RespuestaBalance
            // type.
            Assert.IsType<FacturaloPruebas.RespuestaBalance>(second);
            Assert.Contains("\"urn:iSmarterwebWS#BalanceCuenta\"", request);
            Assert.Contains(">usuario</user>", request);
        }

        // Points the proxy at a listener on 127.0.0.1 that answers one request with the SOAP body
        // given, makes the call, and returns the request's SOAPAction header and body.
        static string Serve(SoapHttpClientProtocol proxy, string answerBody, Action call)
        {
            // Port 0 makes the OS choose a free port; the probe is stopped at once so HttpListener
            // can bind that number.
            TcpListener probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            HttpListener listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            try
            {
                // GetContext blocks on a worker thread until the single request arrives, leaving
                // the test thread free to make the call.
                Task<string> server = Task.Run(() =>
                {
                    HttpListenerContext context = listener.GetContext();
                    // The header and body are joined into one string so callers can check both
                    // with Contains.
                    string request = context.Request.Headers["SOAPAction"] + "\n" + new StreamReader(context.Request.InputStream).ReadToEnd();
                    byte[] answer = Encoding.UTF8.GetBytes("<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body>" + answerBody + "</soap:Body></soap:Envelope>");
                    // SoapHttpClientProtocol throws on a reply whose content type is not XML.
                    context.Response.ContentType = "text/xml; charset=utf-8";
                    context.Response.OutputStream.Write(answer, 0, answer.Length);
                    context.Response.Close();
                    return request;
                });
                proxy.Url = "http://127.0.0.1:" + port + "/service";
                proxy.Timeout = 20000;
                call();
                // The wait stops a hung server from blocking the test; once it succeeds, Result
                // returns without blocking.
                Assert.True(server.Wait(20000));
                return server.Result;
            }
            finally
            {
                // Closing in finally frees the port even when the call or an assertion throws.
                listener.Close();
            }
        }
    }
}
