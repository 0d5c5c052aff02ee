// Stand-in for the web that the program reads: the search engines, the PageRank query, the update
// feed and the sites themselves, served on 127.0.0.1 from the files under sites/ and used by the
// program as its HTTP proxy, so that no URL in the program changes.
using System;
using System.Configuration;
using System.IO;
using System.Threading;

namespace WebStandIn {
    public static class Program {
        public static void Main(string[] args) {
            int port = int.Parse(args.Length > 0 ? args[0] : ConfigurationManager.AppSettings["Port"]);
            string sites = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "sites");
            WebServer server = new WebServer(sites, port);
            server.Start();
            Console.WriteLine("Serving " + sites + " on 127.0.0.1:" + server.Port);
            Thread.Sleep(Timeout.Infinite);
        }
    }
}
