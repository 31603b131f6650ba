// Stand-in for Janus.Windows.UI: UITab / UITabPage (a Windows Forms TabControl / TabPage, with a
// close mark on each tab when ShowCloseButton is set), and the panel, command bar and status bar
// controls of Janus.Windows.UI.Dock, .CommandBars and .StatusBar on their Windows Forms namesakes.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Janus.Windows.UI.Tab
{
    public enum TabVisualStyle { Standard, Office2003, Office2007, Office2010, VS2005 }

    public delegate void TabCancelEventHandler(object sender, TabCancelEventArgs e);

    /// <summary>A tab about to close; Cancel keeps it open.</summary>
    public class TabCancelEventArgs : CancelEventArgs
    {
        public TabCancelEventArgs(UITabPage page) { Page = page; }
        public UITabPage Page { get; private set; }
        public int TabPageIndex { get { return Page == null ? -1 : Page.Index; } }
    }

    public class UITabPage : TabPage
    {
        public UITabPage() { }
        public UITabPage(string text) : base(text) { }

        /// <summary>The key the page is found by in UITab.TabPages.</summary>
        public string Key { get { return Name; } set { Name = value; } }

        /// <summary>The page's position in its UITab.</summary>
        public int Index
        {
            get
            {
                TabControl tab = Parent as TabControl;
                return tab == null ? -1 : tab.TabPages.IndexOf(this);
            }
        }
    }

    /// <summary>The pages of a UITab, by position or by key.</summary>
    public class UITabPageCollection
    {
        private readonly UITab tab;
        internal UITabPageCollection(UITab tab) { this.tab = tab; }

        private TabControl.TabPageCollection Pages { get { return ((TabControl)tab).TabPages; } }

        public int Count { get { return Pages.Count; } }
        public UITabPage this[int index] { get { return (UITabPage)Pages[index]; } }
        public UITabPage this[string key] { get { return Pages[key] as UITabPage; } }
        public void Add(UITabPage page) { Pages.Add(page); }
        public void Remove(UITabPage page) { Pages.Remove(page); }
        public void RemoveAt(int index) { Pages.RemoveAt(index); }
        public void Clear() { Pages.Clear(); }
        public int IndexOf(UITabPage page) { return Pages.IndexOf(page); }
        public System.Collections.IEnumerator GetEnumerator() { return Pages.GetEnumerator(); }
    }

    /// <summary>The tab control. With ShowCloseButton each tab shows an x; a click on it raises
    /// ClosingTab and, unless cancelled, removes the page.</summary>
    public class UITab : TabControl, ISupportInitialize
    {
        private bool showCloseButton;
        private const int CloseSize = 12;

        public event TabCancelEventHandler ClosingTab;

        public UITab() { TabPages = new UITabPageCollection(this); }

        public new UITabPageCollection TabPages { get; private set; }
        public new UITabPage SelectedTab
        {
            get { return base.SelectedTab as UITabPage; }
            set { base.SelectedTab = value; }
        }

        public TabVisualStyle VisualStyle { get; set; }
        public Color FlatBorderColor { get; set; }

        public bool ShowCloseButton
        {
            get { return showCloseButton; }
            set
            {
                showCloseButton = value;
                DrawMode = value ? TabDrawMode.OwnerDrawFixed : TabDrawMode.Normal;
                if (value) Padding = new Point(CloseSize + 6, Padding.Y);
            }
        }

        public void BeginInit() { }
        public void EndInit() { }

        private Rectangle CloseBox(int index)
        {
            Rectangle r = GetTabRect(index);
            int x = RightToLeft == RightToLeft.Yes && RightToLeftLayout ? r.Left + 3 : r.Right - CloseSize - 3;
            return new Rectangle(x, r.Top + (r.Height - CloseSize) / 2, CloseSize, CloseSize);
        }

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            base.OnDrawItem(e);
            if (e.Index < 0 || e.Index >= base.TabPages.Count) return;
            Rectangle r = GetTabRect(e.Index);
            TextRenderer.DrawText(e.Graphics, base.TabPages[e.Index].Text, Font, new Rectangle(r.X + 2, r.Y, r.Width - CloseSize - 6, r.Height), ForeColor,
                TextFormatFlags.VerticalCenter | TextFormatFlags.HorizontalCenter | TextFormatFlags.EndEllipsis);
            Rectangle x = CloseBox(e.Index);
            using (Pen pen = new Pen(ForeColor, 1.5f))
            {
                e.Graphics.DrawLine(pen, x.Left + 2, x.Top + 2, x.Right - 2, x.Bottom - 2);
                e.Graphics.DrawLine(pen, x.Right - 2, x.Top + 2, x.Left + 2, x.Bottom - 2);
            }
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            base.OnMouseUp(e);
            if (!showCloseButton || e.Button != MouseButtons.Left) return;
            for (int i = 0; i < base.TabPages.Count; i++)
            {
                if (!CloseBox(i).Contains(e.Location)) continue;
                UITabPage page = base.TabPages[i] as UITabPage;
                base.SelectedIndex = i;
                TabCancelEventArgs args = new TabCancelEventArgs(page);
                if (ClosingTab != null) ClosingTab(this, args);
                if (!args.Cancel && base.TabPages.Contains(base.TabPages[i])) base.TabPages.RemoveAt(i);
                return;
            }
        }
    }
}

namespace Janus.Windows.UI.Dock
{
    /// <summary>A docking panel: a Windows Forms Panel with a caption.</summary>
    public class UIPanel : Panel
    {
    }
}

namespace Janus.Windows.UI.CommandBars
{
    /// <summary>A command bar: a Windows Forms ToolStrip.</summary>
    public class UICommandBar : ToolStrip
    {
    }
}

namespace Janus.Windows.UI.StatusBar
{
    /// <summary>A status bar: a Windows Forms StatusStrip.</summary>
    public class UIStatusBar : StatusStrip
    {
    }
}
