/*
 * Calls RegistrationApi.GetLicenseByUserID against a local HttpListener that answers every request
 * with status 403 and a JSON refusal body. It then checks three things: the result takes its
 * failure flag and message from that body, it has no response object, and exactly one request
 * reached the licence path. The listener thread records request paths in a list that the test
 * thread later reads.
 */
using System.Collections.Generic;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using Xunit;

namespace PrideTor.Tests
{
    public class RegistrationApiTests
    {
        [Fact]
        public void GetLicenseByUserID_ReadsTheServersRefusal()
        {
            // Stand-in for the licence server, on this machine: it refuses every request.
            var port = FreePort();
            var paths = new List<string>();
            using (var server = new HttpListener())
            {
                server.Prefixes.Add("http://127.0.0.1:" + port + "/");
                server.Start();
                // This is a background thread, so a GetContext call that is still blocked cannot
                // keep the test process alive.
                var serving = new Thread(() =>
                {
                    try
                    {
                        // Stopping or disposing the listener makes GetContext throw, and the catch
                        // clauses below end the loop quietly.
                        while (server.IsListening)
                        {
                            var ctx = server.GetContext();
                            // Paths are added on the listener thread and read on the test thread,
                            // so both sides lock the same list.
                            lock (paths) paths.Add(ctx.Request.Url.AbsolutePath);
                            byte[] body = Encoding.UTF8.GetBytes("{\"isSuccess\":false,\"txnOutCome\":\"Licence refused.\",\"ErrorCode\":\"403\"}");
                            ctx.Response.StatusCode = 403;
                            ctx.Response.ContentType = "application/json";
                            ctx.Response.OutputStream.Write(body, 0, body.Length);
                            ctx.Response.Close();
                        }
                    }
                    catch (HttpListenerException) { }
                    catch (System.ObjectDisposedException) { }
                }) { IsBackground = true };
                serving.Start();

                // Both base URLs point at the listener, so every request the method makes is
                // answered and recorded here.
                RegistrationApi.ApiBaseUrl = "http://127.0.0.1:" + port + "/api";
                RegistrationApi.AuthApiBaseUrl = "http://127.0.0.1:" + port + "/api";
                RegistrationApi.CrmAuthToken = "token";

                var result = RegistrationApi.GetLicenseByUserID("user", "password", "site key", "Office", "Product", false, "PC");

                Assert.False(result.IsSuccess);
                Assert.Null(result.RespObj);
                Assert.Equal("Licence refused.", result.TxnOutcome);
                // Comparing the whole list confirms that exactly one request was made.
                lock (paths) Assert.Equal(new[] { "/api/LicenseV2/GetLicense" }, paths);
                server.Stop();
            }
        }

        private static int FreePort()
        {
            // Port 0 lets the operating system pick a free port, which is released again for
            // HttpListener to bind.
            var l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            int port = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            return port;
        }
    }
}
