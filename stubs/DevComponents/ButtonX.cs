// Stand-in for DevComponents.DotNetBar.ButtonX and LabelX: a Windows Forms Button and Label that take
// the DotNetBar image, alignment and tooltip settings.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public class ButtonX : Button
    {
        static ToolTip tips;
        Image image;
        Size imageFixedSize = Size.Empty;
        eImagePosition imagePosition;
        string tooltip = "";

        public ButtonX()
        {
            // SubItems is only held here and no drop-down ever lists its items, whereas
            // DotNetBar's ButtonX opens them as a popup menu.
            SubItems = new SubItemsCollection();
            ImagePosition = eImagePosition.Left;
        }

        /// <summary>
        /// ColorTable and Style are stored and never read, so the button keeps the plain Windows
        /// Forms look rather than the DotNetBar color scheme and style.
        /// </summary>
        public eButtonColor ColorTable { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public SubItemsCollection SubItems { get; }

        public new Image Image { get => image; set { image = value; ApplyImage(); } }

        /// <summary>The size the image is drawn at; empty keeps the image's own size.</summary>
        public Size ImageFixedSize { get => imageFixedSize; set { imageFixedSize = value; ApplyImage(); } }

        public eImagePosition ImagePosition
        {
            get => imagePosition;
            set
            {
                imagePosition = value;
                switch (value)
                {
                    case eImagePosition.Top: TextImageRelation = TextImageRelation.ImageAboveText; ImageAlign = ContentAlignment.MiddleCenter; break;
                    case eImagePosition.Bottom: TextImageRelation = TextImageRelation.TextAboveImage; ImageAlign = ContentAlignment.MiddleCenter; break;
                    case eImagePosition.Right: TextImageRelation = TextImageRelation.TextBeforeImage; break;
                    default: TextImageRelation = TextImageRelation.ImageBeforeText; break;
                }
            }
        }

        public eButtonTextAlignment TextAlignment
        {
            get => TextAlign == ContentAlignment.MiddleLeft ? eButtonTextAlignment.Left : TextAlign == ContentAlignment.MiddleRight ? eButtonTextAlignment.Right : eButtonTextAlignment.Center;
            set => TextAlign = value == eButtonTextAlignment.Left ? ContentAlignment.MiddleLeft : value == eButtonTextAlignment.Right ? ContentAlignment.MiddleRight : ContentAlignment.MiddleCenter;
        }

        /// <summary>The text shown as a tooltip over the button.</summary>
        public string Tooltip
        {
            get => tooltip;
            set
            {
                tooltip = value ?? "";
                if (tooltip.Length == 0 && tips == null) return;
                if (tips == null) tips = new ToolTip();
                tips.SetToolTip(this, tooltip.Length == 0 ? null : tooltip);
            }
        }

        void ApplyImage()
        {
            if (image != null && !imageFixedSize.IsEmpty && image.Size != imageFixedSize)
                base.Image = new Bitmap(image, imageFixedSize);
            else
                base.Image = image;
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && tips != null && tooltip.Length > 0) tips.SetToolTip(this, null);
            base.Dispose(disposing);
        }
    }

    public class LabelX : Label
    {
        StringAlignment textAlignment = StringAlignment.Near;
        StringAlignment textLineAlignment = StringAlignment.Center;

        public LabelX() { Align(); }

        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public Color SingleLineColor { get; set; } = Color.Empty;

        public StringAlignment TextAlignment { get => textAlignment; set { textAlignment = value; Align(); } }
        public StringAlignment TextLineAlignment { get => textLineAlignment; set { textLineAlignment = value; Align(); } }

        void Align()
        {
            int col = (int)textAlignment, row = (int)textLineAlignment;
            ContentAlignment[,] map = {
                { ContentAlignment.TopLeft, ContentAlignment.TopCenter, ContentAlignment.TopRight },
                { ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight },
                { ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight } };
            TextAlign = map[row, col];
        }

        protected override void OnPaintBackground(PaintEventArgs e)
        {
            base.OnPaintBackground(e);
            // Of BackgroundStyle only BackColor is painted here; the borders and gradients a
            // DotNetBar ElementStyle can describe are not drawn.
            if (!BackgroundStyle.BackColor.IsEmpty)
                using (var b = new SolidBrush(BackgroundStyle.BackColor)) e.Graphics.FillRectangle(b, ClientRectangle);
        }

        static readonly System.Text.RegularExpressions.Regex markup = new System.Text.RegularExpressions.Regex("</?(b|i|u|font|br)\\b[^>]*>", System.Text.RegularExpressions.RegexOptions.IgnoreCase);

        /// <summary>Text with DotNetBar markup tags (&lt;b&gt;, &lt;font&gt;, ...) is shown without the tags.</summary>
        protected override void OnPaint(PaintEventArgs e)
        {
            if (!markup.IsMatch(Text)) { base.OnPaint(e); return; }
            string plain = markup.Replace(Text, "");
            var flags = TextFormatFlags.WordBreak | TextFormatFlags.NoPrefix;
            flags |= textAlignment == StringAlignment.Center ? TextFormatFlags.HorizontalCenter : textAlignment == StringAlignment.Far ? TextFormatFlags.Right : TextFormatFlags.Left;
            flags |= textLineAlignment == StringAlignment.Center ? TextFormatFlags.VerticalCenter : textLineAlignment == StringAlignment.Far ? TextFormatFlags.Bottom : TextFormatFlags.Top;
            if (RightToLeft == RightToLeft.Yes) flags |= TextFormatFlags.RightToLeft;
            // DotNetBar renders each markup tag in place, but this stub drops italic, underline
            // and font tags and makes the whole text bold when a bold tag appears anywhere in it.
            bool bold = Text.IndexOf("<b>", System.StringComparison.OrdinalIgnoreCase) >= 0;
            using (var f = bold ? new Font(Font, FontStyle.Bold) : null)
                TextRenderer.DrawText(e.Graphics, plain, f ?? Font, ClientRectangle, Enabled ? ForeColor : SystemColors.GrayText, flags);
        }
    }
}
