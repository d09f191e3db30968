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
            try
            {
                string  saveImageWithPath = _savePath;
                string imageUrl = _downFileUrl;
                WebClient wbclient = new WebClient();//用户响应url路径中返回的数据
                WebRequest wbRequest = WebRequest.Create(imageUrl);
                WebResponse wbResponse = wbRequest.GetResponse();
                long imageSize = wbResponse.ContentLength;
                Stream wbStream = wbResponse.GetResponseStream();

                StreamReader wbReader = new StreamReader(wbStream);

                // The buffer is sized from the Content-Length header, and the loop reads until the
                // buffer is full or the stream ends.
                byte[] buffer = new byte[imageSize];
                int shangbuffer = buffer.Length;
                int len = 0;
                while (imageSize > 0)
                {
                    int size = wbStream.Read(buffer, len, shangbuffer);
                    if (size == 0) break;
                    len += size;
                    shangbuffer -= size;
                }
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

                // OpenOrCreate does not truncate, so the bytes are written from offset 0 over
                // whatever file is already at this path.
                FileStream fs = new FileStream(saveImageWithPath, FileMode.OpenOrCreate, FileAccess.Write);
                fs.Write(buffer, 0, buffer.Length);

                wbStream.Close();
                wbReader.Close();
                fs.Close();
                return true;
            }
            catch (WebException ex)
            {
                throw ex;
            }
        }

    }
}
