// Stand-in for a printer: none exists here. It writes each page it is handed as a PNG file into a
// new folder in the temp directory and returns that folder.
using System;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;

namespace PrintCellStandIn
{
    internal static class PngPrinter
    {
        public static string Print(int pageCount, Func<int, Bitmap> page)
        {
            string folder = Path.Combine(Path.GetTempPath(), "PrintCell-" + DateTime.Now.ToString("yyyyMMdd-HHmmss-fff"));
            Directory.CreateDirectory(folder);
            for (int i = 0; i < pageCount; i++)
                using (var bitmap = page(i))
                    bitmap.Save(Path.Combine(folder, "page" + (i + 1) + ".png"), ImageFormat.Png);
            return folder;
        }
    }
}
