// Stand-in for BarcodeLib (not served by NuGet here): the Barcode class the suite calls, drawing
// CODE128 only. The symbology follows ISO/IEC 15417: code set C for an even run of digits, else B.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Text;
using System.Linq;
using BarcodeLib.Symbologies;

namespace BarcodeLib
{
    public enum TYPE
    {
        UNSPECIFIED,
        CODE128,
    }

    public enum AlignmentPositions
    {
        CENTER,
        LEFT,
        RIGHT,
    }

    public enum LabelPositions
    {
        TOPLEFT,
        TOPCENTER,
        TOPRIGHT,
        BOTTOMLEFT,
        BOTTOMCENTER,
        BOTTOMRIGHT,
    }

    public class Barcode
    {
        public AlignmentPositions Alignment { get; set; } = AlignmentPositions.CENTER;
        public LabelPositions LabelPosition { get; set; } = LabelPositions.BOTTOMCENTER;
        public bool IncludeLabel { get; set; } = true;

        /// <summary>Draws data as a barcode of the given size (pixels): bars filling the width, the text below.</summary>
        public Image Encode(TYPE iType, string StringToEncode, Color ForeColor, Color BackColor, int Width, int Height)
        {
            // Any type other than CODE128 throws NotSupportedException in this stub, while the
            // BarcodeLib class encodes many symbologies.
            if (iType != TYPE.CODE128) throw new NotSupportedException("The BarcodeLib stand-in draws CODE128 only.");
            string modules = Code128.Modules(StringToEncode ?? "");
            var bmp = new Bitmap(Width, Height);
            using (var g = Graphics.FromImage(bmp))
            using (var fore = new SolidBrush(ForeColor))
            using (var font = new Font("Tahoma", 10))
            {
                g.Clear(BackColor);
                g.SmoothingMode = SmoothingMode.None;
                g.TextRenderingHint = TextRenderingHint.AntiAliasGridFit;
                float labelHeight = IncludeLabel ? font.GetHeight(g) + 2 : 0;
                float module = Math.Max(1, Width / modules.Length);
                float barsWidth = module * modules.Length;
                float x = Alignment == AlignmentPositions.LEFT ? 0 : Alignment == AlignmentPositions.RIGHT ? Width - barsWidth : (Width - barsWidth) / 2;
                if (barsWidth > Width) { module = (float)Width / modules.Length; x = 0; }
                bool top = LabelPosition <= LabelPositions.TOPRIGHT;
                float y = top ? labelHeight : 0, h = Height - labelHeight;
                for (int i = 0; i < modules.Length; i++)
                    if (modules[i] == '1') g.FillRectangle(fore, x + i * module, y, module, h);
                if (IncludeLabel)
                {
                    var format = new StringFormat
                    {
                        Alignment = LabelPosition == LabelPositions.TOPLEFT || LabelPosition == LabelPositions.BOTTOMLEFT ? StringAlignment.Near
                            : LabelPosition == LabelPositions.TOPRIGHT || LabelPosition == LabelPositions.BOTTOMRIGHT ? StringAlignment.Far : StringAlignment.Center,
                    };
                    using (var back = new SolidBrush(BackColor))
                    {
                        var box = new RectangleF(0, top ? 0 : Height - labelHeight, Width, labelHeight);
                        g.FillRectangle(back, box);
                        g.DrawString(StringToEncode, font, fore, box, format);
                    }
                }
            }
            return bmp;
        }
    }
}

namespace BarcodeLib.Symbologies
{
    /// <summary>CODE128 as a string of modules ('1' bar, '0' space), quiet zones not included.</summary>
    internal static class Code128
    {
        // Bar and space widths of symbol values 0..106 (106 is the stop pattern).
        private static readonly string[] Widths =
        {
            "212222", "222122", "222221", "121223", "121322", "131222", "122213", "122312", "132212", "221213",
            "221312", "231212", "112232", "122132", "122231", "113222", "123122", "123221", "223211", "221132",
            "221231", "213212", "223112", "312131", "311222", "321122", "321221", "312212", "322112", "322211",
            "212123", "212321", "232121", "111323", "131123", "131321", "112313", "132113", "132311", "211313",
            "231113", "231311", "112133", "112331", "132131", "113123", "113321", "133121", "313121", "211331",
            "231131", "213113", "213311", "213131", "311123", "311321", "331121", "312113", "312311", "332111",
            "314111", "221411", "431111", "111224", "111422", "121124", "121421", "141122", "141221", "112214",
            "112412", "122114", "122411", "142112", "142211", "241211", "221114", "413111", "241112", "134111",
            "111242", "121142", "121241", "114212", "124112", "124211", "411212", "421112", "421211", "212141",
            "214121", "412121", "111143", "111341", "131141", "114113", "114311", "411113", "411311", "113141",
            "114131", "311141", "411131", "211412", "211214", "211232", "2331112",
        };

        private const int StartB = 104, StartC = 105, Stop = 106;

        internal static string Modules(string data)
        {
            var values = new List<int>();
            // The whole text goes into set C only when it is an even run of two or more digits;
            // otherwise it goes into set B, and characters below 32 throw at the check below.
            // BarcodeLib's CODE128 instead switches code sets within the data and reaches control
            // characters through set A.
            bool setC = data.Length >= 2 && data.Length % 2 == 0 && data.All(char.IsDigit);
            values.Add(setC ? StartC : StartB);
            if (setC)
                for (int i = 0; i < data.Length; i += 2) values.Add(int.Parse(data.Substring(i, 2)));
            else
                foreach (char ch in data)
                {
                    if (ch < 32 || ch > 127) throw new ArgumentException("CODE128 set B cannot hold '" + ch + "'.");
                    values.Add(ch - 32);
                }
            int sum = values[0];
            for (int i = 1; i < values.Count; i++) sum += i * values[i];
            values.Add(sum % 103);
            values.Add(Stop);
            var sb = new System.Text.StringBuilder();
            foreach (int v in values)
            {
                string w = Widths[v];
                for (int i = 0; i < w.Length; i++) sb.Append(i % 2 == 0 ? '1' : '0', w[i] - '0');
            }
            return sb.ToString();
        }
    }
}
