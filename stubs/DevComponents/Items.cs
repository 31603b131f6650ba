// Stand-in for the DotNetBar items (BaseItem, ButtonItem, LabelItem, SideBarPanelItem, DockContainerItem,
// ControlContainerItem, ExplorerBarGroupItem, ColorPickerDropDown): components that a host control
// (SideBar, Bar) shows; a ButtonItem raises Click when its button is clicked.
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    /// <summary>The sub-items of an item or the items of a host control.</summary>
    public class SubItemsCollection : Collection<BaseItem>
    {
        readonly BaseItem owner;
        internal Action Changed;
        public SubItemsCollection() { }
        internal SubItemsCollection(BaseItem owner) { this.owner = owner; }
        public void AddRange(BaseItem[] items) { foreach (var i in items) Add(i); }
        protected override void InsertItem(int index, BaseItem item) { base.InsertItem(index, item); if (item != null) item.Parent = owner; Notify(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); Notify(); }
        protected override void ClearItems() { base.ClearItems(); Notify(); }
        void Notify() { if (owner != null) owner.NotifyChanged(); else Changed?.Invoke(); }
    }

    public class BaseItem : Component
    {
        string text = "";
        bool visible = true, enabled = true;
        Image image;
        internal Action HostChanged;
        public BaseItem() { SubItems = new SubItemsCollection(this); }
        public string Name { get; set; } = "";
        public object Tag { get; set; }
        public bool GlobalItem { get; set; }
        public BaseItem Parent { get; internal set; }
        public SubItemsCollection SubItems { get; }
        public string Text { get => text; set { text = value ?? ""; NotifyChanged(); } }
        public bool Visible { get => visible; set { visible = value; NotifyChanged(); } }
        public Image Image { get => image; set { image = value; NotifyChanged(); } }
        public bool Enabled { get => enabled; set { enabled = value; NotifyChanged(); } }
        public event EventHandler Click;
        /// <summary>Raises Click, as a host control does when the item is clicked.</summary>
        public void RaiseClick() { OnClick(EventArgs.Empty); }
        protected virtual void OnClick(EventArgs e) { Click?.Invoke(this, e); }
        internal void NotifyChanged()
        {
            for (BaseItem i = this; i != null; i = i.Parent)
                if (i.HostChanged != null) { i.HostChanged(); return; }
        }
        public override string ToString() => Text;
    }

    public class ButtonItem : BaseItem
    {
        public ButtonItem() { }
        public ButtonItem(string name) { Name = name; }
        public ButtonItem(string name, string text) { Name = name; Text = text; }
        public eButtonStyle ButtonStyle { get; set; }
        public eButtonColor ColorTable { get; set; }
        public Cursor Cursor { get; set; }
        public bool FontBold { get; set; }
        public Color ForeColor { get; set; } = Color.Empty;
        public bool HotFontBold { get; set; }
        public bool HotFontUnderline { get; set; }
        public Color HotForeColor { get; set; } = Color.Empty;
        public eHotTrackingStyle HotTrackingStyle { get; set; }
        public eButtonImageListSelection ImageListSizeSelection { get; set; } = eButtonImageListSelection.NotSet;
        public int ImagePaddingHorizontal { get; set; }
        public eImagePosition ImagePosition { get; set; }
        public Font PopupFont { get; set; }
    }

    public class ColorPickerDropDown : ButtonItem { }

    public class LabelItem : BaseItem { }

    public class SideBarPanelItem : BaseItem
    {
        public bool FontBold { get; set; }
        public bool HotFontBold { get; set; }
        public eBarImageSize ItemImageSize { get; set; }
    }

    public class DockContainerItem : BaseItem
    {
        public DockContainerItem() { }
        public DockContainerItem(string name, string text) { Name = name; Text = text; }
        public Control Control { get; set; }
        public bool ThemeAware { get; set; }
    }

    public class ControlContainerItem : BaseItem
    {
        public bool AllowItemResize { get; set; }
        public Control Control { get; set; }
        public eMenuVisibility MenuVisibility { get; set; }
    }

    public class ExplorerBarGroupItem : BaseItem
    {
        public ElementStyle BackStyle { get; } = new ElementStyle();
        public ElementStyle TitleStyle { get; } = new ElementStyle();
        public ElementStyle TitleHotStyle { get; } = new ElementStyle();
        public bool Expanded { get; set; }
        public eExplorerBarStockStyle StockStyle { get; set; }
    }
}
