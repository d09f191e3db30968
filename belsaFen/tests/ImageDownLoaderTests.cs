/*
 * Downloads images from the local WebServer into a temp folder and checks the bytes written, the
 * folders created on the way and the renaming on a clash.
 */
using System;
using System.IO;
using System.Linq;
using Xunit;

namespace belsaFen.Tests
{
    public class ImageDownLoaderTests
    {
        /// <summary>
        /// xUnit builds a new instance for each test, so each test gets its own folder with a new
        /// Guid, and the file listing sees no other test's files.
        /// </summary>
        private readonly string _folder = Path.Combine(Path.GetTempPath(), "images" + Guid.NewGuid().ToString("N"));

        [Fact]
        public void DownLoadImageCreatesTheMissingFoldersAndWritesTheFile()
        {
            using (var server = new WebServer())
            {
                // Values 0 to 2999 cast to byte wrap round, so every byte value appears and a cut
                // or shifted copy fails the comparison.
                byte[] image = Enumerable.Range(0, 3000).Select(i => (byte)i).ToArray();
                server.Pages["/a.jpg"] = image;
                // the folders are found by splitting on backslashes
                Assert.True(new ImageDownLoader().DownLoadImage(server.Address + "a.jpg", _folder + "\\x\\y\\a.jpg"));
                Assert.Equal(image, File.ReadAllBytes(Path.Combine(_folder, "x", "y", "a.jpg")));
                // a response sent in chunks has no length
                server.Pages["/chunked/b.jpg"] = image;
                new ImageDownLoader().DownLoadImage(server.Address + "chunked/b.jpg", _folder + "\\b.jpg");
                Assert.Equal(image, File.ReadAllBytes(Path.Combine(_folder, "b.jpg")));
            }
        }

        [Fact]
        public void DownLoadImageInsertsARandomNumberOnANameClash()
        {
            using (var server = new WebServer())
            {
                server.Pages["/a.jpg"] = new byte[] { 1, 2, 3 };
                server.Pages["/b.jpg"] = new byte[] { 4, 5 };
                var loader = new ImageDownLoader();
                loader.DownLoadImage(server.Address + "a.jpg", _folder + "\\a.jpg");
                // Same target path as the first download, so a number from 0 to 999 goes before
                // .jpg, and the first file keeps its three bytes.
                loader.DownLoadImage(server.Address + "b.jpg", _folder + "\\a.jpg");

                Assert.Equal(new byte[] { 1, 2, 3 }, File.ReadAllBytes(Path.Combine(_folder, "a.jpg")));
                string other = Directory.GetFiles(_folder).Single(f => Path.GetFileName(f) != "a.jpg");
                Assert.Matches(@"^a\d{1,3}\.jpg$", Path.GetFileName(other));
                Assert.Equal(new byte[] { 4, 5 }, File.ReadAllBytes(other));
            }
        }
    }
}
