using System;
using System.IO;
using System.Net;
using System.Windows.Forms;

namespace belsaFen
{
    public class ImageDownLoader
    {

        public string downFileUrl = "";


        public string savePath = "";

        /// <summary>
        /// 根据图片URL 下载到本地，文件如果不存在，就创建一个文件夹， 如果图片存在产生一个随机数在 图片上
        /// </summary>
        /// <param name="_downFileUrl"></param>
        /// <param name="_savePath"></param>
        /// <returns></returns>
        public bool DownLoadImage(string _downFileUrl, string _savePath)
        {
            WebResponse wbResponse = null;
            try
            {
                string  saveImageWithPath = _savePath;
                WebRequest wbRequest = WebRequest.Create(_downFileUrl);
                wbResponse = wbRequest.GetResponse();
                long imageSize = wbResponse.ContentLength;
                Stream wbStream = wbResponse.GetResponseStream();

                // The buffer is sized from the Content-Length header, and the loop reads until the
                // buffer is full or the stream ends. A response sent in chunks has no length (-1):
                // then the whole stream is read into the buffer at once.
                byte[] buffer;
                if (imageSize < 0)
                {
                    MemoryStream chunks = new MemoryStream();
                    wbStream.CopyTo(chunks);
                    buffer = chunks.ToArray();
                }
                else buffer = new byte[imageSize];
                int remaining = buffer.Length;
                int len = 0;
                while (imageSize > 0)
                {
                    int size = wbStream.Read(buffer, len, remaining);
                    if (size == 0) break;
                    len += size;
                    remaining -= size;
                }
                if (len < imageSize) throw new IOException("文件没有下载完整: " + _downFileUrl);
                if (File.Exists(saveImageWithPath)) // 如果文件已经存在
                {
                    // On a name clash a random number from 0 to 999 goes in before the extension,
                    // for example a.jpg becomes a417.jpg. The new name is not checked again, and a
                    // path with no '.' is kept unchanged.
                    int dotIndex = saveImageWithPath.LastIndexOf('.');
                    if (dotIndex >= 0)
                        saveImageWithPath = saveImageWithPath.Substring(0, dotIndex) + new Random().Next(0, 1000).ToString() + saveImageWithPath.Substring(dotIndex);
                }
                if (!File.Exists(saveImageWithPath))  // 如果文件不存在创建
                {
                    /* 创建不存在的文件夹 */
                    string[] tempstr = saveImageWithPath.Split('\\');
                    string folderName = string.Empty;
                    for (int i = 0; i < tempstr.Length - 1; i++)
                    {
                        folderName += tempstr[i].Trim() + "\\";
                        if (!Directory.Exists(folderName)) Directory.CreateDirectory(folderName);
                    }
                }

                // Create truncates a file that is still at this path, so no old bytes remain.
                using (FileStream fs = new FileStream(saveImageWithPath, FileMode.Create, FileAccess.Write))
                    fs.Write(buffer, 0, buffer.Length);

                wbStream.Close();
                return true;
            }
            catch (WebException ex)
            {
                throw ex;
            }
            finally
            {
                // closed on every path, so a failed download frees the server's connection too
                if (wbResponse != null) wbResponse.Close();
            }
        }

    }
}
