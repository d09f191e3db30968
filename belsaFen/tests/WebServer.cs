using System;
using System.Collections.Generic;
using System.Net;
using System.Net.Sockets;

namespace belsaFen.Tests
{
    /// <summary>
    /// The tests' own HTTP server on 127.0.0.1: it serves Pages by path (in chunks, with no
    /// length, under /chunked), answers 401 to a path
    /// under /private without the user "user" and password "pass", the status NNN to /status/NNN,
    /// and 404 to anything else.
    /// </summary>
    public sealed class WebServer : IDisposable
    {
        public readonly Dictionary<string, byte[]> Pages = new Dictionary<string, byte[]>();
        public readonly string Address;
        private readonly HttpListener _listener = new HttpListener();

        public WebServer()
        {
            var probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            Address = "http://127.0.0.1:" + ((IPEndPoint)probe.LocalEndpoint).Port + "/";
            probe.Stop();
            _listener.Prefixes.Add(Address);
            _listener.Start();
            _listener.BeginGetContext(Serve, null);
        }

        private void Serve(IAsyncResult result)
        {
            HttpListenerContext context;
            try { context = _listener.EndGetContext(result); }
            catch (Exception) { return; } // stopped
            _listener.BeginGetContext(Serve, null);

            string path = context.Request.Url.AbsolutePath;
            HttpListenerResponse response = context.Response;
            byte[] body;
            if (path.StartsWith("/private") && context.Request.Headers["Authorization"] != "Basic dXNlcjpwYXNz")
            {
                response.StatusCode = 401;
                response.AddHeader("WWW-Authenticate", "Basic realm=\"tests\"");
            }
            else if (path.StartsWith("/status/"))
                response.StatusCode = int.Parse(path.Substring(8));
            else if (Pages.TryGetValue(path, out body))
            {
                if (path.StartsWith("/chunked/")) response.SendChunked = true;
                else response.ContentLength64 = body.Length;
                response.OutputStream.Write(body, 0, body.Length);
            }
            else
                response.StatusCode = 404;
            response.Close();
        }

        public void Dispose()
        {
            _listener.Close();
        }
    }
}
