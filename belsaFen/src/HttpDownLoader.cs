/*
 * Fetches the whole body of a URL as text and decodes it with the encoding name given to the
 * constructor. The one-argument overload sends no credentials. A 401 or 404 reply returns null,
 * and other HTTP error codes are rethrown. A WebException that has no HTTP response also ends in
 * null.
 */
using System.Text;
using System.Net;
using System.IO;
using System.Windows.Forms;

namespace belsaFen
{
    /// <summary>
    /// 从http地址上获取内容
    /// </summary>
    public class HttpDownLoader
    {
        /// <summary>
        /// Set once by the constructor and looked up with Encoding.GetEncoding on every request.
        /// </summary>
        private string webCoding = "";

        public HttpDownLoader(string _webCoding)
        {
            webCoding = _webCoding;
        }

        public string HttpGet(string _uri)
        {
            // Empty strings fail the check below, so the request goes out with no credentials.
            return HttpGet(_uri, "", "");
        }

        public string HttpGet(string uri, string username,string password)
        {
              using(System.Net.WebClient wc = new System.Net.WebClient())
			{
				// Credentials are attached only when both values are non-empty; if only one is
				// given, it is ignored.
				if(!string.IsNullOrEmpty(username) && !string.IsNullOrEmpty(password))
				{
					wc.Credentials = new System.Net.NetworkCredential(username, password);
				}
				try
				{
					// An unknown encoding name throws before the page is opened, so no response is left open.
					System.Text.Encoding coding = System.Text.Encoding.GetEncoding(webCoding);
                    using (System.IO.StreamReader reader = new StreamReader(wc.OpenRead(uri),
                        coding))
                    {
                        return reader.ReadToEnd();
                    }
				}
				catch (System.Net.WebException ex)
			    {
					// Errors without an HTTP response, such as a failed name lookup, skip this
					// block.
					if(ex.Response is System.Net.HttpWebResponse)
					{
						System.Net.HttpWebResponse resp = (System.Net.HttpWebResponse)ex.Response;
						switch (resp.StatusCode)
						{
							case System.Net.HttpStatusCode.Unauthorized:
							case System.Net.HttpStatusCode.NotFound:
								return null;
							default:
								throw ex;
						}
					}
				}
            }
            // Reached only from the catch, when the error carried no HttpWebResponse.
            return null;
        }

    }
}
