using System.Net;
using System.Text;
using Xunit;

namespace belsaFen.Tests
{
    public class HttpDownLoaderTests
    {
        [Fact]
        public void HttpGetReadsThePageInTheEncodingGiven()
        {
            using (var server = new WebServer())
            {
                server.Pages["/page.html"] = Encoding.GetEncoding("gb2312").GetBytes("<p>网页</p>");
                Assert.Equal("<p>网页</p>", new HttpDownLoader("Gb2312").HttpGet(server.Address + "page.html"));
            }
        }

        [Fact]
        public void HttpGetSendsTheUserAndPassword()
        {
            using (var server = new WebServer())
            {
                server.Pages["/private/page.html"] = Encoding.UTF8.GetBytes("secret");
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
                var error = Assert.Throws<WebException>(() => loader.HttpGet(server.Address + "status/500"));
                Assert.Equal(HttpStatusCode.InternalServerError, ((HttpWebResponse)error.Response).StatusCode);
            }
        }
    }
}
