// Stand-in for the DotNetBar panels (PanelEx, PanelControl, GroupPanel, ExpandablePanel,
// PanelDockContainer, Ribbon.RibbonClientPanel): Windows Forms panels that paint the style's
// background and border and show their caption.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevComponents.DotNetBar;

namespace DevComponents.DotNetBar
{
    /// <summary>A panel painted from an ItemStyle; a non-blank Text is drawn in it.</summary>
    public class PanelEx : Panel
    {
        public PanelEx() { SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true); }
        public Color CanvasColor { get; set; } = SystemColors.Control;
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
        public ItemStyle Style { get; } = new ItemStyle();
        public ItemStyle StyleMouseDown { get; } = new ItemStyle();
        public ItemStyle StyleMouseOver { get; } = new ItemStyle();
        public DialogResult DialogResult { get; set; }

        [Browsable(true)]
        public override string Text { get => base.Text; set { base.Text = value; Invalidate(); } }

        protected override void OnPaintBackground(PaintEventArgs e)
        {
            base.OnPaintBackground(e);
            Style.Paint(e.Graphics, ClientRectangle, BackColor);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (string.IsNullOrWhiteSpace(Text)) return;
            var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak;
            flags |= Style.Alignment == StringAlignment.Center ? TextFormatFlags.HorizontalCenter : Style.Alignment == StringAlignment.Far ? TextFormatFlags.Right : TextFormatFlags.Left;
            if (RightToLeft == RightToLeft.Yes) flags |= TextFormatFlags.RightToLeft;
            Color fore = Style.ForeColor.Color.IsEmpty ? ForeColor : Style.ForeColor.Color;
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, fore, flags);
        }
    }

    /// <summary>A panel painted from an ElementStyle (the base of GroupPanel).</summary>
    public class PanelControl : Panel
    {
        public PanelControl() { SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true); }
        public Color CanvasColor { get; set; } = SystemColors.Control;
        public eDotNetBarStyle ColorSchemeStyle { get; set; }
        public ElementStyle Style { get; } = new ElementStyle();

        protected override void OnPaintBackground(PaintEventArgs e)
        {
            base.OnPaintBackground(e);
            if (!Style.BackColor.IsEmpty)
                using (var b = new SolidBrush(Style.BackColor)) e.Graphics.FillRectangle(b, ClientRectangle);
            bool border = Style.BorderTop != eStyleBorderType.None || Style.BorderBottom != eStyleBorderType.None
                       || Style.BorderLeft != eStyleBorderType.None || Style.BorderRight != eStyleBorderType.None;
            if (border && Width > 1 && Height > 1)
                using (var p = new Pen(Style.BorderColor.IsEmpty ? SystemColors.ControlDark : Style.BorderColor))
                    e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1);
        }
    }

    /// <summary>A panel with a title bar (TitleText) above its content.</summary>
    public class ExpandablePanel : PanelEx
    {
        public bool AntiAlias { get; set; }
        public bool ExpandOnTitleClick { get; set; }
        public ItemStyle TitleStyle { get; } = new ItemStyle();
        string titleText = "";
        public string TitleText { get => titleText; set { titleText = value ?? ""; Invalidate(); } }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            if (titleText.Length == 0) return;
            var r = new Rectangle(0, 0, Width, Font.Height + 6);
            TitleStyle.Paint(e.Graphics, r, SystemColors.ControlLight);
            string plain = System.Text.RegularExpressions.Regex.Replace(titleText, "<[^>]*>", "");
            var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.HorizontalCenter;
            if (RightToLeft == RightToLeft.Yes) flags |= TextFormatFlags.RightToLeft;
            TextRenderer.DrawText(e.Graphics, plain, new Font(Font, FontStyle.Bold), r, ForeColor, flags);
        }
    }

    public class PanelDockContainer : PanelEx { }
}

namespace DevComponents.DotNetBar.Controls
{
    /// <summary>
    /// A panel with a rounded border and its Text as a title above the content. The content's
    /// positions count from below the title, so the children are moved down by the title's height
    /// once the panel is created.
    /// </summary>
    public class GroupPanel : PanelControl, ISupportInitialize
    {
        int appliedOffset;

        public void BeginInit() { }
        public void EndInit() { }

        [Browsable(true)]
        public override string Text { get => base.Text; set { base.Text = value; if (Created) ApplyOffset(); Invalidate(); } }

        int TitleHeight => string.IsNullOrEmpty(Text) ? 0 : (Style.Font ?? Font).Height + 4;

        protected override void OnCreateControl()
        {
            ApplyOffset();
            base.OnCreateControl();
        }

        protected override void OnControlAdded(ControlEventArgs e)
        {
            base.OnControlAdded(e);
            if (Created && appliedOffset != 0 && e.Control.Dock == DockStyle.None) e.Control.Top += appliedOffset;
        }

        void ApplyOffset()
        {
            int d = TitleHeight - appliedOffset;
            if (d == 0) return;
            appliedOffset += d;
            SuspendLayout();
            foreach (Control c in Controls) if (c.Dock == DockStyle.None) c.Top += d;
            Padding = new Padding(Padding.Left, appliedOffset + 1, Padding.Right, Padding.Bottom);
            ResumeLayout();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            int h = TitleHeight;
            if (h == 0) return;
            var r = new Rectangle(1, 1, Width - 2, h);
            var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis;
            flags |= Style.TextAlignment == eStyleTextAlignment.Center ? TextFormatFlags.HorizontalCenter : Style.TextAlignment == eStyleTextAlignment.Far ? TextFormatFlags.Right : TextFormatFlags.Left;
            if (RightToLeft == RightToLeft.Yes) flags |= TextFormatFlags.RightToLeft;
            TextRenderer.DrawText(e.Graphics, Text, Style.Font ?? Font, r, Style.TextColor.IsEmpty ? ForeColor : Style.TextColor, flags);
            using (var p = new Pen(SystemColors.ControlDark)) e.Graphics.DrawLine(p, 1, h + 1, Width - 2, h + 1);
        }
    }
}

namespace DevComponents.DotNetBar.Ribbon
{
    public class RibbonClientPanel : PanelControl { }
}
