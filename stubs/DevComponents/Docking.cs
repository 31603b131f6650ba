// Stand-in for the DotNetBar docking and side bars (DotNetBarManager, DockSite, Bar, the document
// containers, SideBar, RibbonBar, BubbleBar): plain panels that show the controls and items given
// to them; a SideBar shows its panels as headers and the expanded panel's items as buttons.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public class ShortcutsCollection : Collection<eShortcut> { }

    /// <summary>Holds the dock sites of a form; the docking itself is left to the sites' Dock settings.</summary>
    public class DotNetBarManager : Component
    {
        public DotNetBarManager() { }
        public DotNetBarManager(IContainer container) { container?.Add(this); }
        public ShortcutsCollection AutoDispatchShortcuts { get; } = new ShortcutsCollection();
        /// <summary>
        /// The dock sites and the settings below are only held: nothing here docks, floats, resizes
        /// or auto-hides bars, all of which DotNetBar's manager does.
        /// </summary>
        public DockSite BottomDockSite { get; set; }
        public DockSite LeftDockSite { get; set; }
        public DockSite RightDockSite { get; set; }
        public DockSite TopDockSite { get; set; }
        public DockSite ToolbarBottomDockSite { get; set; }
        public DockSite ToolbarLeftDockSite { get; set; }
        public DockSite ToolbarRightDockSite { get; set; }
        public DockSite ToolbarTopDockSite { get; set; }
        public string DefinitionName { get; set; } = "";
        public bool EnableFullSizeDock { get; set; }
        public Control ParentForm { get; set; }
        public ePopupAnimation PopupAnimation { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public bool ThemeAware { get; set; }
    }

    public class DocumentBaseContainer { }

    public class DocumentBarContainer : DocumentBaseContainer
    {
        public DocumentBarContainer() { }
        public DocumentBarContainer(Bar bar, int width, int height) { Bar = bar; Width = width; Height = height; }
        public Bar Bar { get; set; }
        public int Width { get; set; }
        public int Height { get; set; }
    }

    public class DocumentDockContainer : DocumentBaseContainer
    {
        public DocumentDockContainer() { }
        public DocumentDockContainer(DocumentBaseContainer[] documents, eOrientation orientation)
        { Documents.AddRange(documents); Orientation = orientation; }
        public List<DocumentBaseContainer> Documents { get; } = new List<DocumentBaseContainer>();
        public eOrientation Orientation { get; set; }
    }

    /// <summary>A docked strip at one side of the form that holds bars.</summary>
    public class DockSite : Panel
    {
        public DocumentDockContainer DocumentDockContainer { get; set; }
    }

    /// <summary>
    /// A bar docked in a DockSite: shows one of its dock-container items' controls; with several,
    /// a row of buttons at the bottom picks which.
    /// </summary>
    public class Bar : Panel, System.ComponentModel.ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        FlowLayoutPanel switcher;
        int selectedDockTab;

        public Bar()
        {
            Items = new SubItemsCollection { Changed = () => { if (IsHandleCreated) Arrange(); } };
        }

        public SubItemsCollection Items { get; }
        /// <summary>
        /// AutoHide, the CanDock and CanUndock flags, GrabHandleStyle and the other settings down
        /// to ThemeAware are only stored, so the bar cannot be dragged, undocked or auto-hidden as
        /// a DotNetBar Bar can.
        /// </summary>
        public bool AutoHide { get; set; }
        public bool AutoSyncBarCaption { get; set; }
        public bool CanCustomize { get; set; } = true;
        public bool CanDockBottom { get; set; } = true;
        public bool CanDockLeft { get; set; } = true;
        public bool CanDockRight { get; set; } = true;
        public bool CanDockTab { get; set; } = true;
        public bool CanDockTop { get; set; } = true;
        public bool CanUndock { get; set; } = true;
        public bool CloseSingleTab { get; set; }
        public eOrientation DockOrientation { get; set; }
        public eDockSide DockSide { get; set; }
        public eBorderType DockedBorderStyle { get; set; }
        public eGrabHandleStyle GrabHandleStyle { get; set; }
        public eLayoutType LayoutType { get; set; }
        public Color SingleLineColor { get; set; } = Color.Empty;
        public bool Stretch { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public bool TabNavigation { get; set; }
        public bool ThemeAware { get; set; }
        [Browsable(true)] public override string Text { get => base.Text; set => base.Text = value; }

        public int SelectedDockTab
        {
            get => selectedDockTab;
            set { selectedDockTab = value; if (IsHandleCreated) Arrange(); }
        }

        protected override void OnCreateControl()
        {
            base.OnCreateControl();
            Arrange();
        }

        List<DockContainerItem> DockItems()
        {
            var l = new List<DockContainerItem>();
            foreach (var i in Items) if (i is DockContainerItem d && d.Visible) l.Add(d);
            return l;
        }

        void Arrange()
        {
            var items = DockItems();
            if (items.Count == 0) return;
            int sel = selectedDockTab >= 0 && selectedDockTab < items.Count ? selectedDockTab : 0;
            SuspendLayout();
            for (int i = 0; i < items.Count; i++)
            {
                var c = items[i].Control;
                if (c == null) continue;
                if (c.Parent != this) Controls.Add(c);
                c.Dock = DockStyle.Fill;
                c.Visible = i == sel;
            }
            // Where DotNetBar draws a tab strip for several dock items, this stub shows a row of
            // flat buttons at the bottom, one per visible item, each selecting its item by index.
            if (items.Count > 1)
            {
                if (switcher == null)
                {
                    switcher = new FlowLayoutPanel { Dock = DockStyle.Bottom, AutoSize = true, WrapContents = true };
                    Controls.Add(switcher);
                }
                switcher.Controls.Clear();
                for (int i = 0; i < items.Count; i++)
                {
                    int n = i;
                    var b = new Button { Text = items[i].Text, AutoSize = true, FlatStyle = FlatStyle.Flat };
                    b.Click += (s, e) => SelectedDockTab = n;
                    switcher.Controls.Add(b);
                }
                switcher.SendToBack();
            }
            var shown = items[sel].Control;
            shown?.BringToFront();
            ResumeLayout();
        }
    }

    /// <summary>
    /// A side bar: one header button per panel item; under the expanded panel's header its
    /// items are listed as buttons that raise the items' Click.
    /// </summary>
    public class SideBar : Panel
    {
        SideBarPanelItem expanded;
        readonly List<Control> headers = new List<Control>();
        Panel content;

        public SideBar()
        {
            Panels = new SubItemsCollection { Changed = Rebuild };
        }

        public SubItemsCollection Panels { get; }
        public eBorderType BorderStyle { get; set; }
        public eDotNetBarStyle Style { get; set; }
        public bool UseNativeDragDrop { get; set; }
        public bool UsingSystemColors { get; set; }
        [Browsable(true)] public override string Text { get => base.Text; set => base.Text = value; }

        public SideBarPanelItem ExpandedPanel
        {
            get => expanded;
            set { expanded = value; Rebuild(); }
        }

        protected override void OnCreateControl()
        {
            base.OnCreateControl();
            Rebuild();
        }

        void Rebuild()
        {
            foreach (var i in Panels) i.HostChanged = Rebuild;
            if (!IsHandleCreated) return;
            SuspendLayout();
            foreach (var h in headers) { Controls.Remove(h); h.Dispose(); }
            headers.Clear();
            if (content != null) { Controls.Remove(content); content.Dispose(); }
            content = new Panel { AutoScroll = true, BackColor = SystemColors.Window };
            if (expanded == null || !Panels.Contains(expanded))
                foreach (var i in Panels) if (i is SideBarPanelItem p && p.Visible) { expanded = p; break; }
            foreach (var i in Panels)
            {
                if (!(i is SideBarPanelItem p) || !p.Visible) continue;
                var h = new Button { Text = p.Text, Image = p.Image, FlatStyle = FlatStyle.Flat, TextImageRelation = TextImageRelation.ImageBeforeText, RightToLeft = RightToLeft };
                if (p.FontBold) h.Font = new Font(Font, FontStyle.Bold);
                h.Click += (s, e) => ExpandedPanel = p;
                headers.Add(h);
                Controls.Add(h);
            }
            if (expanded != null)
            {
                int y = 2;
                foreach (var i in expanded.SubItems)
                {
                    if (!i.Visible) continue;
                    var b = new Button { Text = i.Text, Image = i.Image, FlatStyle = FlatStyle.Flat, RightToLeft = RightToLeft, Tag = i, Enabled = i.Enabled };
                    var bi = i as ButtonItem;
                    b.TextImageRelation = bi != null && bi.ImagePosition == eImagePosition.Top ? TextImageRelation.ImageAboveText
                                        : bi != null && bi.ImagePosition == eImagePosition.Right ? TextImageRelation.TextBeforeImage : TextImageRelation.ImageBeforeText;
                    if (bi != null && bi.Cursor != null) b.Cursor = bi.Cursor;
                    int h = Math.Max(28, (i.Image?.Height ?? 0) + 8 + (b.TextImageRelation == TextImageRelation.ImageAboveText ? Font.Height + 4 : 0));
                    b.SetBounds(2, y, Math.Max(10, Width - 6 - SystemInformation.VerticalScrollBarWidth), h);
                    b.Anchor = AnchorStyles.Left | AnchorStyles.Right | AnchorStyles.Top;
                    var item = i;
                    b.Click += (s, e) => item.RaiseClick();
                    content.Controls.Add(b);
                    y += h + 2;
                }
            }
            Controls.Add(content);
            ResumeLayout(false);
            PerformLayout();
        }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            if (content == null) return;
            int hh = Font.Height + 12, top = 0, bottom = Height, idx = headers.Count;
            var visible = new List<SideBarPanelItem>();
            foreach (var i in Panels) if (i is SideBarPanelItem p && p.Visible) visible.Add(p);
            int e = expanded == null ? visible.Count - 1 : visible.IndexOf(expanded);
            for (int k = 0; k < headers.Count; k++)
            {
                if (k <= e) { headers[k].SetBounds(0, top, Width, hh); top += hh; }
            }
            for (int k = headers.Count - 1; k > e; k--) { bottom -= hh; headers[k].SetBounds(0, bottom, Width, hh); }
            content.SetBounds(0, top, Width, Math.Max(0, bottom - top));
        }
    }

    public class RibbonBar : Panel
    {
        /// <summary>
        /// These settings are only held; the panel neither lays out nor overflows ribbon items as
        /// DotNetBar's RibbonBar does.
        /// </summary>
        public bool AutoOverflowEnabled { get; set; }
        public eDotNetBarStyle Style { get; set; }
    }

    public class ClickEventArgs : EventArgs
    {
        public ClickEventArgs(string itemName, MouseButtons button, eEventSource source) { ItemName = itemName; Button = button; EventSource = source; }
        public string ItemName { get; }
        public MouseButtons Button { get; }
        public eEventSource EventSource { get; }
    }

    public delegate void ClickEventHandler(object sender, ClickEventArgs e);

    public class BubbleButton : Component
    {
        public string Name { get; set; } = "";
        public object Tag { get; set; }
        public Image Image { get; set; }
        public Image ImageLarge { get; set; }
        public string TooltipText { get; set; } = "";
        public bool Visible { get; set; } = true;
        public bool Enabled { get; set; } = true;
        public event ClickEventHandler Click;
        internal void RaiseClick(MouseButtons b) => Click?.Invoke(this, new ClickEventArgs(Name, b, eEventSource.Mouse));
    }

    public class BubbleButtonCollection : Collection<BubbleButton>
    {
        public void AddRange(BubbleButton[] buttons) { foreach (var b in buttons) Add(b); }
    }

    public class BubbleBarTab : Component
    {
        public BubbleBarTab() { }
        public BubbleBarTab(IContainer container) { container?.Add(this); }
        public string Name { get; set; } = "";
        public string Text { get; set; } = "";
        public Color BackColor { get; set; } = Color.Empty;
        public Color BackColor2 { get; set; } = Color.Empty;
        public Color DarkBorderColor { get; set; } = Color.Empty;
        public Color LightBorderColor { get; set; } = Color.Empty;
        public Color TextColor { get; set; } = Color.Empty;
        public eTabItemColor PredefinedColor { get; set; }
        public BubbleButtonCollection Buttons { get; } = new BubbleButtonCollection();
    }

    public class BubbleBarTabCollection : Collection<BubbleBarTab> { }

    /// <summary>A row of the selected tab's buttons; a click on a button raises its Click.</summary>
    public class BubbleBar : Control, ISupportInitialize
    {
        public BubbleBar() { SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true); }
        public void BeginInit() { }
        public void EndInit() { }
        public eBubbleButtonAlignment Alignment { get; set; }
        public bool AntiAlias { get; set; }
        public ElementStyle ButtonBackAreaStyle { get; } = new ElementStyle();
        /// <summary>
        /// ImageSizeLarge and each button's ImageLarge are never used: buttons stay at
        /// ImageSizeNormal with no magnification under the mouse, which is the bubble effect
        /// DotNetBar's BubbleBar shows.
        /// </summary>
        public Size ImageSizeLarge { get; set; }
        public Size ImageSizeNormal { get; set; } = new Size(24, 24);
        public TabColors MouseOverTabColors { get; } = new TabColors();
        public TabColors SelectedTabColors { get; } = new TabColors();
        public BubbleBarTab SelectedTab { get; set; }
        public BubbleBarTabCollection Tabs { get; } = new BubbleBarTabCollection();
        /// <summary>
        /// The tooltip colors and each button's TooltipText are never shown here, unlike
        /// DotNetBar's BubbleBar, which pops up the tooltip text over a button.
        /// </summary>
        public Color TooltipOutlineColor { get; set; }
        public Color TooltipTextColor { get; set; }

        /// <summary>
        /// No tab strip is drawn and the tab colors are ignored, so the user cannot switch tabs;
        /// only SelectedTab, or the first tab when none is set, is shown.
        /// </summary>
        BubbleBarTab Current => SelectedTab ?? (Tabs.Count > 0 ? Tabs[0] : null);

        Rectangle ButtonRect(int i, int count)
        {
            int w = ImageSizeNormal.Width + 6, x0 = (Width - count * w) / 2;
            return new Rectangle(x0 + i * w, (Height - ImageSizeNormal.Height) / 2, ImageSizeNormal.Width, ImageSizeNormal.Height);
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var t = Current;
            if (t == null) return;
            for (int i = 0; i < t.Buttons.Count; i++)
                if (t.Buttons[i].Image != null && t.Buttons[i].Visible) e.Graphics.DrawImage(t.Buttons[i].Image, ButtonRect(i, t.Buttons.Count));
        }

        protected override void OnMouseClick(MouseEventArgs e)
        {
            base.OnMouseClick(e);
            var t = Current;
            if (t == null) return;
            for (int i = 0; i < t.Buttons.Count; i++)
                if (t.Buttons[i].Visible && t.Buttons[i].Enabled && ButtonRect(i, t.Buttons.Count).Contains(e.Location)) { t.Buttons[i].RaiseClick(e.Button); break; }
        }
    }

    /// <summary>A balloon tooltip component; the suite only names it.</summary>
    public class BalloonTip : Component { }
}
