// Part of the Office interop stand-in: writes text as a PDF of page images (the text drawn with
// System.Drawing, so right-to-left Persian is shaped by the system), standing in for Word's
// "save as PDF". No layout beyond a line per paragraph.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.IO;
using System.Linq;
using System.Text;

namespace Microsoft.Office.Interop.Word
{
    internal static class PlainPdf
    {
        // A4 at 100 dots per inch.
        private const int PageWidth = 827, PageHeight = 1169, Margin = 70;

        internal static void Write(string path, IEnumerable<string> lines)
        {
            var pages = new List<byte[]>();
            // Each line is drawn in Tahoma 11 point, right to left, onto a JPEG page image, so the
            // document's own fonts, alignment and pictures are lost and the text can't be selected
            // or searched, unlike Word's PDF export, which keeps them.
            using (var font = new Font("Tahoma", 11))
            using (var format = new StringFormat(StringFormatFlags.DirectionRightToLeft))
            {
                var queue = new Queue<string>(lines.Select(l => l ?? ""));
                do
                {
                    using (var bmp = new Bitmap(PageWidth, PageHeight))
                    using (var g = Graphics.FromImage(bmp))
                    {
                        g.Clear(Color.White);
                        float y = Margin, width = PageWidth - 2 * Margin;
                        while (queue.Count > 0)
                        {
                            var size = g.MeasureString(queue.Peek().Length == 0 ? " " : queue.Peek(), font, (int)width, format);
                            if (y + size.Height > PageHeight - Margin && y > Margin) break;
                            g.DrawString(queue.Dequeue(), font, Brushes.Black, new RectangleF(Margin, y, width, size.Height), format);
                            y += size.Height;
                        }
                        using (var ms = new MemoryStream())
                        {
                            bmp.Save(ms, ImageFormat.Jpeg);
                            pages.Add(ms.ToArray());
                        }
                    }
                } while (queue.Count > 0);
            }
            WritePdf(path, pages);
        }

        /// <summary>A PDF whose every page is one JPEG filling an A4 page.</summary>
        private static void WritePdf(string path, List<byte[]> jpegs)
        {
            using (var fs = new FileStream(path, FileMode.Create, FileAccess.Write))
            {
                var offsets = new List<long>();
                Action<string> text = s => { var b = Encoding.ASCII.GetBytes(s); fs.Write(b, 0, b.Length); };
                Action<int> begin = n => { offsets.Add(fs.Position); text(n + " 0 obj\n"); };
                text("%PDF-1.4\n");
                int n0 = 3;
                begin(1);
                text("<< /Type /Catalog /Pages 2 0 R >>\nendobj\n");
                begin(2);
                text("<< /Type /Pages /Count " + jpegs.Count + " /Kids [" +
                     string.Join(" ", Enumerable.Range(0, jpegs.Count).Select(i => (n0 + 3 * i) + " 0 R")) + "] >>\nendobj\n");
                for (int i = 0; i < jpegs.Count; i++)
                {
                    int page = n0 + 3 * i, content = page + 1, image = page + 2;
                    begin(page);
                    text("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 595 842] /Resources << /XObject << /Im0 " + image +
                         " 0 R >> >> /Contents " + content + " 0 R >>\nendobj\n");
                    string draw = "q 595 0 0 842 0 0 cm /Im0 Do Q\n";
                    begin(content);
                    text("<< /Length " + draw.Length + " >>\nstream\n" + draw + "endstream\nendobj\n");
                    begin(image);
                    text("<< /Type /XObject /Subtype /Image /Width " + PageWidth + " /Height " + PageHeight +
                         " /ColorSpace /DeviceRGB /BitsPerComponent 8 /Filter /DCTDecode /Length " + jpegs[i].Length + " >>\nstream\n");
                    fs.Write(jpegs[i], 0, jpegs[i].Length);
                    text("\nendstream\nendobj\n");
                }
                long xref = fs.Position;
                text("xref\n0 " + (offsets.Count + 1) + "\n0000000000 65535 f \n");
                foreach (var o in offsets) text(o.ToString("D10") + " 00000 n \n");
                text("trailer\n<< /Size " + (offsets.Count + 1) + " /Root 1 0 R >>\nstartxref\n" + xref + "\n%%EOF\n");
            }
        }
    }
}
