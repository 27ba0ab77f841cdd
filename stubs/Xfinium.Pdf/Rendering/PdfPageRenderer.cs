// Stand-in for Xfinium.Pdf.Rendering (commercial, not to be had): renders one page to an image through
// poppler's pdftoppm (Debian package poppler-utils). The rendering surface only picks grayscale or
// colour; its size is not used, pdftoppm sizes the image from the page and the resolution.
using System.Diagnostics;
using System.Globalization;
using System.IO;

namespace Xfinium.Pdf.Rendering
{
    public enum PdfPageImageFormat
    {
        PNG
    }

    public class PdfRendererSettings
    {
        public double DpiX { get; set; }
        public double DpiY { get; set; }
        public RenderingSurfaces.PdfRenderingSurface RenderingSurface { get; set; }

        public PdfRendererSettings(double dpiX, double dpiY)
        {
            DpiX = dpiX;
            DpiY = dpiY;
        }
    }

    public class PdfPageRenderer
    {
        private readonly PdfPage _page;

        public PdfPageRenderer(PdfPage page)
        {
            _page = page;
        }

        /// <summary>
        /// The format argument is ignored and the page is always written as PNG; the real renderer
        /// writes the image in the format it is given.
        /// </summary>
        public void ConvertPageToImage(Stream stream, PdfPageImageFormat format, PdfRendererSettings settings)
        {
            string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(dir);
            try
            {
                string pdf = Path.Combine(dir, "page.pdf"), root = Path.Combine(dir, "page");
                File.WriteAllBytes(pdf, _page.DocumentContent);
                string args = string.Format(CultureInfo.InvariantCulture, "-png -singlefile -f {0} -l {0} -rx {1} -ry {2}{3} \"{4}\" \"{5}\"",
                    _page.Source.Number, settings.DpiX, settings.DpiY,
                    settings.RenderingSurface is RenderingSurfaces.PdfGrayscaleByteRenderingSurface ? " -gray" : "", pdf, root);
                using (var process = Process.Start(new ProcessStartInfo("pdftoppm", args) { UseShellExecute = false, RedirectStandardError = true }))
                {
                    string error = process.StandardError.ReadToEnd();
                    process.WaitForExit();
                    if (process.ExitCode != 0) throw new IOException("pdftoppm: " + error);
                }
                byte[] image = File.ReadAllBytes(root + ".png");
                stream.Write(image, 0, image.Length);
            }
            finally
            {
                Directory.Delete(dir, true);
            }
        }
    }
}

namespace Xfinium.Pdf.Rendering.RenderingSurfaces
{
    public abstract class PdfRenderingSurface { }

    public class PdfGrayscaleByteRenderingSurface : PdfRenderingSurface
    {
        public PdfGrayscaleByteRenderingSurface(int width, int height) { }
    }
}
