/*
 * Checks AstRssFeedService against two kinds of address: a live RSS 2.0 feed served once from a
 * local HttpListener, and a local file path that yields the offline entry. Both tests set static
 * members of AstRssFeedService before building the service, so these settings are shared across
 * tests rather than held per instance.
 */
using System;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using Welvidex.WelneRel;
using Xunit;

namespace WelneRel.Tests
{
    // The start page's news job: AstRssFeedService as a News, Events or Customer-projects
    // category's AstRssFeedControl uses it.
    public class AstRssFeedServiceTests
    {
        [Fact]
        public void ReadsTheChannelAndAtMostFiveItemsWithTitlesCutAndDated()
        {
            StringBuilder rss = new StringBuilder("<rss version=\"2.0\"><channel><title>Latest news</title>"
                + "<description>All news</description><link>http://news.test/</link>");
            // Six items are written so that the check on the count shows the service keeps only
            // the first five.
            for (int i = 1; i <= 6; i++)
            {
                // The first title is 59 characters long (50 x's plus " and more"), so it is long
                // enough to be cut; the later titles are short and stay whole.
                string title = i == 1 ? new string('x', 50) + " and more" : "News " + i;
                rss.AppendFormat("<item><title>{0}</title><description>Body {1}</description><link>http://news.test/{1}</link>"
                    + "<pubDate>Tue, 15 Dec 2026 12:00:00 GMT</pubDate></item>", title, i);
            }
            rss.Append("</channel></rss>");

            // Binding to port 0 makes the OS pick a free port, which is read and then released so
            // the HttpListener can take it.
            TcpListener probe = new TcpListener(IPAddress.Loopback, 0);
            probe.Start();
            int port = ((IPEndPoint)probe.LocalEndpoint).Port;
            probe.Stop();
            HttpListener listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            Thread server = new Thread(() =>
            {
                // This thread serves exactly one request; GetContext throws once the listener is
                // stopped, and that exception is swallowed so the thread ends quietly.
                try
                {
                    HttpListenerContext ctx = listener.GetContext();
                    byte[] body = Encoding.UTF8.GetBytes(rss.ToString());
                    ctx.Response.ContentType = "application/rss+xml";
                    ctx.Response.OutputStream.Write(body, 0, body.Length);
                    ctx.Response.Close();
                }
                catch (Exception)
                {
                }
            });
            server.IsBackground = true;
            server.Start();
            try
            {
                // The expected titles below are written for this static setting, so it is set
                // before GetLatest runs.
                AstRssFeedService.IsOnLeftSide = true;
                AstRssFeedService service = new AstRssFeedService("http://127.0.0.1:" + port + "/feed");
                var items = service.GetLatest();

                // The expected date uses the current culture's short date format, so the test
                // holds under any culture that the service also formats with.
                string date = new DateTime(2026, 12, 15).ToShortDateString();
                Assert.Equal("Latest news", service.Channel);
                Assert.Equal(5, items.Count);
                // 50 x's are kept and "..." replaces the rest, then " [date]•" is appended.
                Assert.Equal(new string('x', 50) + "... [" + date + "]•", items[0].Title);
                // Index 4 is the fifth item, which shows that feed order is kept and the sixth
                // item is dropped.
                Assert.Equal("News 5 [" + date + "]•", items[4].Title);
                Assert.Equal("Body 5", items[4].Data);
                Assert.Equal("http://news.test/5", items[4].Url);
            }
            finally
            {
                // Stopping the listener also releases the server thread if no request ever
                // arrived.
                listener.Stop();
            }
        }

        [Fact]
        public void AnAddressThatIsNotHttpGivesTheOfflineEntry()
        {
            // as the feed control sets them (AstRssFeedControl, with the string table's defaults)
            string address = "C:\\feeds\\news.xml";
            // These statics supply every field of the offline entry checked below.
            AstRssFeedService.TitleOffline = "Offline";
            AstRssFeedService.FeedOffline = "The news can be read when you are online";
            AstRssFeedService.OfflineLink = address;
            AstRssFeedService service = new AstRssFeedService(address);

            var items = service.GetLatest();

            // Since the address is not http, no fetch takes place: Channel takes TitleOffline, and
            // the single entry takes its Title from FeedOffline and both its Url and Data from
            // OfflineLink.
            Assert.Equal("Offline", service.Channel);
            AstFeedData entry = Assert.Single(items);
            Assert.Equal("The news can be read when you are online", entry.Title);
            Assert.Equal(address, entry.Url);
            Assert.Equal(address, entry.Data);
        }
    }
}
