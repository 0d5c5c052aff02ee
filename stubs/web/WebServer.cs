// Stand-in for the web that the program reads: a small HTTP server on 127.0.0.1, reached as an
// HTTP proxy, answering for the search engines, the PageRank query and the sites of its corpus.
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace WebStandIn {
    /// <summary>
    /// Listens on the loopback address and, on a background thread, hands each accepted connection
    /// to the thread pool, where Serve reads the request line and headers and answers at most once
    /// before closing. A request target given as an absolute http URL, as a client sends to a
    /// proxy, is used as is; otherwise the Host header builds the URL. Answer routes the four
    /// engine paths to the Corpus, turning the one-based first and b parameters into offsets, and
    /// serves other hosts' files, with Googlebot variants for agents naming Googlebot.
    /// </summary>
    public sealed class WebServer {
        readonly Corpus corpus;
        readonly TcpListener listener;

        public WebServer(string sitesFolder, int port) {
            corpus = new Corpus(sitesFolder);
            listener = new TcpListener(IPAddress.Loopback, port);
        }

        public int Port { get { return ((IPEndPoint)listener.LocalEndpoint).Port; } }

        public void Start() {
            listener.Start();
            Thread thread = new Thread(Accept) { IsBackground = true, Name = "web stand-in" };
            thread.Start();
        }

        void Accept() {
            while (true) {
                TcpClient client;
                try {
                    client = listener.AcceptTcpClient();
                } catch (SocketException) {
                    return;
                } catch (ObjectDisposedException) {
                    return;
                }
                ThreadPool.QueueUserWorkItem(state => Serve((TcpClient)state), client);
            }
        }

        void Serve(TcpClient client) {
            using (client) {
                try {
                    NetworkStream stream = client.GetStream();
                    string requestLine = ReadLine(stream);
                    if (string.IsNullOrEmpty(requestLine))
                        return;
                    Dictionary<string, string> headers = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                    for (string line = ReadLine(stream); !string.IsNullOrEmpty(line); line = ReadLine(stream)) {
                        int colon = line.IndexOf(':');
                        if (colon > 0)
                            headers[line.Substring(0, colon).Trim()] = line.Substring(colon + 1).Trim();
                    }
                    string[] parts = requestLine.Split(' ');
                    string target = parts.Length > 1 ? parts[1] : "/";
                    string host;
                    headers.TryGetValue("Host", out host);
                    Uri uri = target.StartsWith("http://", StringComparison.OrdinalIgnoreCase)
                        ? new Uri(target)
                        : new Uri("http://" + (host ?? "localhost") + target);
                    Response response = Answer(uri, headers);
                    // A host the corpus lacks cannot be reached: the connection closes unanswered.
                    if (response != null)
                        Write(stream, response);
                } catch (IOException) {
                }
            }
        }

        static string ReadLine(Stream stream) {
            StringBuilder line = new StringBuilder();
            int b;
            while ((b = stream.ReadByte()) >= 0 && b != '\n') {
                if (b != '\r')
                    line.Append((char)b);
            }
            return line.ToString();
        }

        Response Answer(Uri uri, Dictionary<string, string> headers) {
            NameValueCollection query = ParseQuery(uri.Query);
            string host = uri.Host.ToLowerInvariant();
            string path = uri.AbsolutePath;
            if (host == "www.google.com" && path == "/search")
                return Response.Html(corpus.Google(query["q"], Number(query["start"], 0), Number(query["num"], 10)));
            if (host == "search.live.com" && path == "/results.aspx")
                return Response.Html(corpus.Msn(query["q"], Number(query["first"], 1) - 1, Number(query["count"], 10)));
            if (host == "search.yahoo.com" && path == "/search")
                return Response.Html(corpus.Yahoo(query["p"], Number(query["b"], 1) - 1, Number(query["n"], 10)));
            if (host == "toolbarqueries.google.com" && path == "/search")
                return Response.Text(corpus.PageRank(query["q"]));
            string agent;
            headers.TryGetValue("User-Agent", out agent);
            bool googlebot = agent != null && agent.IndexOf("Googlebot", StringComparison.OrdinalIgnoreCase) >= 0;
            if (!corpus.HasHost(host))
                return null;
            string file = corpus.FindFile(host, path, googlebot);
            if (file == null)
                return new Response(404, "text/plain", Encoding.ASCII.GetBytes("Not found: " + path));
            return new Response(200, ContentType(file), File.ReadAllBytes(file));
        }

        static int Number(string text, int fallback) {
            int value;
            return int.TryParse(text, out value) ? value : fallback;
        }

        static NameValueCollection ParseQuery(string query) {
            NameValueCollection result = new NameValueCollection();
            foreach (string pair in query.TrimStart('?').Split('&')) {
                if (pair.Length == 0)
                    continue;
                int equals = pair.IndexOf('=');
                string name = equals < 0 ? pair : pair.Substring(0, equals);
                string value = equals < 0 ? string.Empty : pair.Substring(equals + 1);
                result[Uri.UnescapeDataString(name)] = Uri.UnescapeDataString(value.Replace('+', ' '));
            }
            return result;
        }

        static string ContentType(string file) {
            switch (Path.GetExtension(file).ToLowerInvariant()) {
                case ".xml": return "text/xml";
                case ".png": return "image/png";
                case ".txt": return "text/plain";
                default: return "text/html; charset=utf-8";
            }
        }

        /// <summary>
        /// Every status other than 200 goes out with the reason phrase Error, where HTTP's standard
        /// phrase for 404 is Not Found.
        /// </summary>
        static void Write(Stream stream, Response response) {
            string head = "HTTP/1.1 " + response.Status + " " + (response.Status == 200 ? "OK" : "Error") + "\r\n"
                + "Content-Type: " + response.ContentType + "\r\n"
                + "Content-Length: " + response.Body.Length + "\r\n"
                + "Connection: close\r\n\r\n";
            byte[] bytes = Encoding.ASCII.GetBytes(head);
            stream.Write(bytes, 0, bytes.Length);
            stream.Write(response.Body, 0, response.Body.Length);
            stream.Flush();
        }

        sealed class Response {
            public Response(int status, string contentType, byte[] body) {
                Status = status;
                ContentType = contentType;
                Body = body;
            }
            public int Status { get; private set; }
            public string ContentType { get; private set; }
            public byte[] Body { get; private set; }

            public static Response Html(string html) {
                return new Response(200, "text/html; charset=utf-8", Encoding.UTF8.GetBytes(html));
            }

            public static Response Text(string text) {
                return new Response(200, "text/plain", Encoding.UTF8.GetBytes(text));
            }
        }
    }
}
