// Stand-in for the web that the program reads: the sites under sites/ (one folder a host), with the
// search and PageRank answers computed from their pages.
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Text;
using System.Text.RegularExpressions;

namespace WebStandIn {
    /// <summary>
    /// Serves a local folder of sites in place of the web. Every .html file under each host folder
    /// becomes a Page, except the Googlebot variants, which only FindFile returns. The pages are
    /// sorted by URL, and each link to another host is counted for that host. Those counts break
    /// ties in Search and give the PageRank answer. Google, Msn and Yahoo slice the Search results
    /// and render them as each engine's result page.
    /// </summary>
    public sealed class Corpus {
        const string GooglebotVariant = ".googlebot";
        readonly string root;
        readonly List<Page> pages = new List<Page>();
        readonly Dictionary<string, int> inboundLinks = new Dictionary<string, int>(StringComparer.OrdinalIgnoreCase);

        public Corpus(string sitesFolder) {
            root = Path.GetFullPath(sitesFolder);
            foreach (string hostFolder in Directory.GetDirectories(root)) {
                string host = Path.GetFileName(hostFolder);
                foreach (string file in Directory.GetFiles(hostFolder, "*.html", SearchOption.AllDirectories)) {
                    if (Path.GetFileNameWithoutExtension(file).EndsWith(GooglebotVariant, StringComparison.Ordinal))
                        continue;
                    string relative = file.Substring(hostFolder.Length + 1).Replace('\\', '/');
                    if (relative == "index.html")
                        relative = string.Empty;
                    pages.Add(new Page(host, "http://" + host + "/" + relative, File.ReadAllText(file)));
                }
            }
            pages.Sort((a, b) => string.CompareOrdinal(a.Url, b.Url));
            foreach (Page page in pages) {
                foreach (string target in page.LinkedHosts) {
                    if (!string.Equals(target, page.Host, StringComparison.OrdinalIgnoreCase)) {
                        int count;
                        inboundLinks.TryGetValue(target, out count);
                        inboundLinks[target] = count + 1;
                    }
                }
            }
        }

        public bool HasHost(string host) {
            return Directory.Exists(Path.Combine(root, host));
        }

        /// <summary>
        /// The file for a path of a host ("/" is index.html), or its Googlebot variant where one
        /// exists and Googlebot asks; null when there is none.
        /// </summary>
        public string FindFile(string host, string path, bool googlebot) {
            string relative = Uri.UnescapeDataString(path).TrimStart('/');
            if (relative.Length == 0 || relative.EndsWith("/", StringComparison.Ordinal))
                relative += "index.html";
            string file = Path.GetFullPath(Path.Combine(root, host, relative));
            if (!file.StartsWith(root + Path.DirectorySeparatorChar, StringComparison.Ordinal))
                return null;
            if (Directory.Exists(file))
                file = Path.Combine(file, "index.html");
            if (googlebot) {
                string variant = Path.Combine(Path.GetDirectoryName(file), Path.GetFileNameWithoutExtension(file) + GooglebotVariant + Path.GetExtension(file));
                if (File.Exists(variant))
                    return variant;
            }
            return File.Exists(file) ? file : null;
        }

        /// <summary>
        /// The pages that contain the keyword, best first: each occurrence in the text counts one,
        /// in the title three; ties go to the host more pages link to.
        /// </summary>
        public List<Page> Search(string keyword) {
            string phrase = (keyword ?? string.Empty).Trim().ToLowerInvariant();
            List<KeyValuePair<int, Page>> found = new List<KeyValuePair<int, Page>>();
            if (phrase.Length > 0) {
                foreach (Page page in pages) {
                    int score = Count(page.Text, phrase) + 3 * Count(page.Title.ToLowerInvariant(), phrase);
                    if (score > 0)
                        found.Add(new KeyValuePair<int, Page>(score, page));
                }
            }
            found.Sort((a, b) => a.Key != b.Key ? b.Key.CompareTo(a.Key)
                : Inbound(b.Value.Host) != Inbound(a.Value.Host) ? Inbound(b.Value.Host).CompareTo(Inbound(a.Value.Host))
                : string.CompareOrdinal(a.Value.Url, b.Value.Url));
            return found.ConvertAll(pair => pair.Value);
        }

        static int Count(string text, string phrase) {
            int count = 0;
            for (int at = text.IndexOf(phrase, StringComparison.Ordinal); at >= 0; at = text.IndexOf(phrase, at + phrase.Length, StringComparison.Ordinal))
                count++;
            return count;
        }

        int Inbound(string host) {
            int count;
            return inboundLinks.TryGetValue(host, out count) ? count : 0;
        }

        static List<Page> Slice(List<Page> results, int start, int size) {
            start = Math.Max(start, 0);
            return start >= results.Count ? new List<Page>() : results.GetRange(start, Math.Min(Math.Max(size, 0), results.Count - start));
        }

        static string Highlight(string text, string keyword, string tag) {
            string encoded = WebUtility.HtmlEncode(text);
            foreach (string word in (keyword ?? string.Empty).Split(new[] { ' ' }, StringSplitOptions.RemoveEmptyEntries))
                encoded = Regex.Replace(encoded, Regex.Escape(WebUtility.HtmlEncode(word)), m => "<" + tag + ">" + m.Value + "</" + tag + ">", RegexOptions.IgnoreCase);
            return encoded;
        }

        static string Document(string keyword, string engine, StringBuilder results) {
            return "<html><head><title>" + WebUtility.HtmlEncode(keyword) + " - " + engine + "</title></head><body>\n"
                + results + "</body></html>\n";
        }

        public string Google(string keyword, int start, int size) {
            StringBuilder html = new StringBuilder("<ol>\n");
            foreach (Page page in Slice(Search(keyword), start, size))
                html.Append("<li class=g><h3 class=r><a href=\"").Append(page.Url).Append("\">").Append(Highlight(page.Title, keyword, "em"))
                    .Append("</a></h3><div class=s>").Append(Highlight(page.Snippet, keyword, "b")).Append("</div></li>\n");
            return Document(keyword, "Google Search", html.Append("</ol>\n"));
        }

        public string Msn(string keyword, int start, int size) {
            StringBuilder html = new StringBuilder("<ul id=\"results\">\n");
            foreach (Page page in Slice(Search(keyword), start, size))
                html.Append("<li><h3><a href=\"").Append(page.Url).Append("\">").Append(WebUtility.HtmlEncode(page.Title))
                    .Append("</a></h3><p>").Append(Highlight(page.Snippet, keyword, "strong")).Append("</p><ul><li class=\"dispUrl\">")
                    .Append(Highlight(page.Url.Substring("http://".Length), keyword, "strong")).Append("</li></ul></li>\n");
            return Document(keyword, "Live Search", html.Append("</ul>\n"));
        }

        public string Yahoo(string keyword, int start, int size) {
            StringBuilder html = new StringBuilder("<ol>\n");
            foreach (Page page in Slice(Search(keyword), start, size))
                html.Append("<li><div class=\"res\"><h3><a class=\"yschttl\" href=\"").Append(page.Url).Append("\">").Append(Highlight(page.Title, keyword, "b"))
                    .Append("</a></h3><div class=\"abstr\">").Append(Highlight(page.Snippet, keyword, "b")).Append("</div></div></li>\n");
            return Document(keyword, "Yahoo! Search", html.Append("</ol>\n"));
        }

        /// <summary>
        /// The answer to "info:URL": "Rank_1:1:N" with N the number of links from other hosts to
        /// the URL's host, at most 10; empty for a host the corpus lacks.
        /// </summary>
        public string PageRank(string query) {
            string target = (query ?? string.Empty).Replace("info:", string.Empty).Replace("http://", string.Empty);
            int slash = target.IndexOf('/');
            string host = slash < 0 ? target : target.Substring(0, slash);
            if (host.Length == 0 || !HasHost(host))
                return string.Empty;
            // Unlike Google's PageRank, which weighs each link by the rank of the page it comes
            // from, this is the raw number of links from other hosts, capped at 10. Every href
            // counts, so two links on one page count twice.
            return "Rank_1:1:" + Math.Min(10, Inbound(host)) + "\n";
        }

        public sealed class Page {
            static readonly Regex TitlePattern = new Regex("<title>(.*?)</title>", RegexOptions.IgnoreCase | RegexOptions.Singleline);
            static readonly Regex LinkPattern = new Regex("href=\"http://([^/\"]+)", RegexOptions.IgnoreCase);

            public Page(string host, string url, string html) {
                Host = host;
                Url = url;
                Match title = TitlePattern.Match(html);
                Title = title.Success ? WebUtility.HtmlDecode(title.Groups[1].Value.Trim()) : url;
                string body = Regex.Replace(html, "<head.*?</head>", " ", RegexOptions.IgnoreCase | RegexOptions.Singleline);
                string text = WebUtility.HtmlDecode(Regex.Replace(body, "<[^>]*>", " "));
                text = Regex.Replace(text, "\\s+", " ").Trim();
                Text = text.ToLowerInvariant();
                Snippet = text.Length > 160 ? text.Substring(0, 160) + "..." : text;
                LinkedHosts = new List<string>();
                foreach (Match link in LinkPattern.Matches(html))
                    LinkedHosts.Add(link.Groups[1].Value);
            }

            public string Host { get; private set; }
            public string Url { get; private set; }
            public string Title { get; private set; }
            public string Text { get; private set; }
            public string Snippet { get; private set; }
            public List<string> LinkedHosts { get; private set; }
        }
    }
}
