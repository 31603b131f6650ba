// Stand-in for the DotNetBar style objects (ElementStyle, ItemStyle, ColorEx): the values the
// designer code sets. The controls read the plain colours and borders from them when they paint.
using System.Drawing;

namespace DevComponents.DotNetBar
{
    /// <summary>A colour given directly or as a part of the colour scheme.</summary>
    public class ColorEx
    {
        public Color Color { get; set; } = Color.Empty;
        public eColorSchemePart ColorSchemePart { get; set; }
    }

    /// <summary>The style of a panel or item: background, border and text.</summary>
    public class ItemStyle
    {
        public ColorEx BackColor1 { get; } = new ColorEx();
        public ColorEx BackColor2 { get; } = new ColorEx();
        public ColorEx BorderColor { get; } = new ColorEx();
        public ColorEx ForeColor { get; } = new ColorEx();
        public eBorderType Border { get; set; }
        public eBorderSide BorderSide { get; set; } = eBorderSide.Left | eBorderSide.Right | eBorderSide.Top | eBorderSide.Bottom;
        public int GradientAngle { get; set; }
        public StringAlignment Alignment { get; set; }
        public eBackgroundImagePosition BackgroundImagePosition { get; set; }

        /// <summary>Paints the background gradient and the border into the given rectangle.</summary>
        internal void Paint(Graphics g, Rectangle r, Color fallbackBack)
        {
            if (r.Width <= 0 || r.Height <= 0) return;
            Color c1 = BackColor1.Color.IsEmpty ? fallbackBack : BackColor1.Color;
            Color c2 = BackColor2.Color.IsEmpty ? c1 : BackColor2.Color;
            if (c1.A > 0 || c2.A > 0)
            {
                if (c1 == c2) using (var b = new SolidBrush(c1)) g.FillRectangle(b, r);
                else using (var b = new System.Drawing.Drawing2D.LinearGradientBrush(r, c1, c2, GradientAngle)) g.FillRectangle(b, r);
            }
            if (Border == eBorderType.None) return;
            Color bc = BorderColor.Color.IsEmpty ? SystemColors.ControlDark : BorderColor.Color;
            using (var p = new Pen(bc))
            {
                int x2 = r.Right - 1, y2 = r.Bottom - 1;
                if ((BorderSide & eBorderSide.Left) != 0) g.DrawLine(p, r.Left, r.Top, r.Left, y2);
                if ((BorderSide & eBorderSide.Right) != 0) g.DrawLine(p, x2, r.Top, x2, y2);
                if ((BorderSide & eBorderSide.Top) != 0) g.DrawLine(p, r.Left, r.Top, x2, r.Top);
                if ((BorderSide & eBorderSide.Bottom) != 0) g.DrawLine(p, r.Left, y2, x2, y2);
            }
        }
    }

    /// <summary>The style of an element (group panel, label background, text box border).</summary>
    public class ElementStyle
    {
        public string Class { get; set; } = "";
        public Color BackColor { get; set; } = Color.Empty;
        public Color BackColor2 { get; set; } = Color.Empty;
        public eColorSchemePart BackColorSchemePart { get; set; }
        public eColorSchemePart BackColor2SchemePart { get; set; }
        public int BackColorGradientAngle { get; set; }
        public Color BorderColor { get; set; } = Color.Empty;
        public eColorSchemePart BorderColorSchemePart { get; set; }
        public eStyleBorderType BorderTop { get; set; }
        public eStyleBorderType BorderBottom { get; set; }
        public eStyleBorderType BorderLeft { get; set; }
        public eStyleBorderType BorderRight { get; set; }
        public int BorderTopWidth { get; set; }
        public int BorderBottomWidth { get; set; }
        public int BorderLeftWidth { get; set; }
        public int BorderRightWidth { get; set; }
        public int CornerDiameter { get; set; }
        public eCornerType CornerType { get; set; }
        public eCornerType CornerTypeTopLeft { get; set; }
        public eCornerType CornerTypeTopRight { get; set; }
        public Font Font { get; set; }
        public eStyleTextAlignment TextAlignment { get; set; }
        public eStyleTextAlignment TextLineAlignment { get; set; }
        public Color TextColor { get; set; } = Color.Empty;
        public eColorSchemePart TextColorSchemePart { get; set; }
        public int PaddingTop { get; set; }
        public int PaddingBottom { get; set; }
        public int PaddingLeft { get; set; }
        public int PaddingRight { get; set; }
    }

    /// <summary>The colours of a bubble bar tab in one state.</summary>
    public class TabColors
    {
        public Color BorderColor { get; set; } = Color.Empty;
    }
}
