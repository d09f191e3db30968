/*
 * Checks HttpDownLoader against the local WebServer: each page decoded in the encoding given to
 * the constructor, credentials sent, and HTTP statuses turned into null or an exception. Each test
 * starts its own server and disposes it, so pages set in one test never reach another.
 */
using System.Net;
using System.Text;
using Xunit;

namespace belsaFen.Tests
{
    public class HttpDownLoaderTests
    {
        [Fact]
        public void HttpGetReadsEachPageInTheEncodingGiven()
        {
            using (var server = new WebServer())
            {
                server.Pages["/a.html"] = Encoding.ASCII.GetBytes("a");
                // an unknown encoding throws, twice, and leaves no response open
                for (int i = 0; i < 2; i++)
                    Assert.Throws<System.ArgumentException>(() => new HttpDownLoader("nosuch").HttpGet(server.Address + "a.html"));
                // GetEncoding matches names in any letter case, so "Gb2312" gives the encoding the
                // pages are written in, and the Chinese text checks that multibyte characters come
                // back whole.
                var loader = new HttpDownLoader("Gb2312");
                // three pages from one server: each response must be closed, or the third one waits
                foreach (string name in new[] { "a", "b", "c" })
                {
                    server.Pages["/" + name + ".html"] = Encoding.GetEncoding("gb2312").GetBytes("<p>网页" + name + "</p>");
                    Assert.Equal("<p>网页" + name + "</p>", loader.HttpGet(server.Address + name + ".html"));
                }
            }
        }

        [Fact]
        public void HttpGetSendsTheUserAndPassword()
        {
            using (var server = new WebServer())
            {
                server.Pages["/private/page.html"] = Encoding.UTF8.GetBytes("secret");
                // The server answers 401 with a Basic challenge unless the Authorization header
                // matches, so this passes only when WebClient retries with both names.
                Assert.Equal("secret", new HttpDownLoader("UTF-8").HttpGet(server.Address + "private/page.html", "user", "pass"));
            }
        }

        [Fact]
        public void HttpGetGivesNullFor401And404AndThrowsOnOtherStatuses()
        {
            using (var server = new WebServer())
            {
                var loader = new HttpDownLoader("UTF-8");
                server.Pages["/private/page.html"] = Encoding.UTF8.GetBytes("secret");
                // without a password no credentials go out, so the server answers 401
                Assert.Null(loader.HttpGet(server.Address + "private/page.html", "user", ""));
                Assert.Null(loader.HttpGet(server.Address + "missing.html"));
                // Status 500 reaches the switch's default branch, so the WebException is thrown on
                // with its response attached.
                var error = Assert.Throws<WebException>(() => loader.HttpGet(server.Address + "status/500"));
                Assert.Equal(HttpStatusCode.InternalServerError, ((HttpWebResponse)error.Response).StatusCode);
            }
        }
    }
}
