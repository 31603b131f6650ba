// Stand-in for DevComponents.DotNetBar.Controls (ComboBoxEx, CheckBoxX, DataGridViewX, ListViewEx,
// ReflectionLabel, Slider) and DevComponents.Editors (ComboItem, DoubleInput): each the nearest
// Windows Forms control with the DotNetBar members the suite sets.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevComponents.DotNetBar;

namespace DevComponents.DotNetBar.Controls
{
    /// <summary>A combo box that draws its items itself (the designer sets owner-drawn mode).</summary>
    public class ComboBoxEx : ComboBox
    {
        public ComboBoxEx() { DrawMode = DrawMode.OwnerDrawFixed; }

        protected override void OnDrawItem(DrawItemEventArgs e)
        {
            e.DrawBackground();
            if (e.Index >= 0 && e.Index < Items.Count)
            {
                var flags = TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.NoPrefix;
                var item = Items[e.Index] as DevComponents.Editors.ComboItem;
                var align = item != null ? item.TextAlignment : StringAlignment.Near;
                if (RightToLeft == RightToLeft.Yes) flags |= TextFormatFlags.RightToLeft | TextFormatFlags.Right;
                else if (align == StringAlignment.Far) flags |= TextFormatFlags.Right;
                else if (align == StringAlignment.Center) flags |= TextFormatFlags.HorizontalCenter;
                Color fore = (e.State & DrawItemState.Selected) != 0 ? SystemColors.HighlightText : ForeColor;
                TextRenderer.DrawText(e.Graphics, GetItemText(Items[e.Index]), e.Font ?? Font, e.Bounds, fore, flags);
            }
            e.DrawFocusRectangle();
            base.OnDrawItem(e);
        }
    }

    /// <summary>A check box that can also act as a radio button among its CheckBoxX siblings.</summary>
    public class CheckBoxX : CheckBox
    {
        public eCheckBoxStyle CheckBoxStyle { get; set; }
        public object CheckValueChecked { get; set; } = "Y";
        public object CheckValueUnchecked { get; set; } = "N";

        /// <summary>CheckValueChecked when checked, else CheckValueUnchecked; setting it checks the box when it equals CheckValueChecked.</summary>
        public object CheckValue
        {
            get => Checked ? CheckValueChecked : CheckValueUnchecked;
            set => Checked = Equals(value, CheckValueChecked) || (value != null && CheckValueChecked != null && value.ToString() == CheckValueChecked.ToString());
        }

        public event EventHandler CheckValueChanged;

        protected override void OnCheckedChanged(EventArgs e)
        {
            if (Checked && CheckBoxStyle == eCheckBoxStyle.RadioButton && Parent != null)
                foreach (Control c in Parent.Controls)
                    if (c != this && c is CheckBoxX x && x.CheckBoxStyle == eCheckBoxStyle.RadioButton && x.Checked) x.Checked = false;
            base.OnCheckedChanged(e);
            CheckValueChanged?.Invoke(this, e);
        }

        protected override void OnClick(EventArgs e)
        {
            if (CheckBoxStyle != eCheckBoxStyle.RadioButton || !AutoCheck) { base.OnClick(e); return; }
            // A radio button is checked by a click but never unchecked by one.
            if (!Checked) Checked = true;
            AutoCheck = false;
            try { base.OnClick(e); } finally { AutoCheck = true; }
        }
    }

    public class DataGridViewX : DataGridView { }

    public class ListViewEx : ListView
    {
        public ElementStyle Border { get; } = new ElementStyle();
    }

    public class ReflectionLabel : Label { }

    /// <summary>A slider: a track bar from 0 to 100 with a caption.</summary>
    public class Slider : TrackBar
    {
        public Slider() { Minimum = 0; Maximum = 100; TickStyle = TickStyle.None; AutoSize = false; }
        public eSliderLabelPosition LabelPosition { get; set; }
        public int LabelWidth { get; set; }
        [Browsable(true)] public override string Text { get => base.Text; set => base.Text = value; }
    }
}

namespace DevComponents.Editors
{
    /// <summary>An item of a ComboBoxEx; the combo box shows its Text.</summary>
    public class ComboItem : Component
    {
        public ComboItem() { }
        public ComboItem(string text) { Text = text; }
        public string Text { get; set; } = "";
        public string Name { get; set; } = "";
        public object Tag { get; set; }
        public object Value { get; set; }
        public StringAlignment TextAlignment { get; set; }
        public StringAlignment TextLineAlignment { get; set; }
        public override string ToString() => Text;
    }

    /// <summary>An input box for a double value, built on NumericUpDown.</summary>
    public class DoubleInput : NumericUpDown
    {
        public DoubleInput()
        {
            Minimum = -1000000000000m;
            Maximum = 1000000000000m;
            DecimalPlaces = 2;
        }
        public ElementStyle BackgroundStyle { get; } = new ElementStyle();
        public bool ShowUpDown { get; set; }
        public bool IsInputReadOnly { get => ReadOnly; set => ReadOnly = value; }
        public new double Value { get => (double)base.Value; set => base.Value = Clamp(value); }
        public new double Increment { get => (double)base.Increment; set => base.Increment = (decimal)value; }
        public double MinValue { get => (double)Minimum; set => Minimum = (decimal)value; }
        public double MaxValue { get => (double)Maximum; set => Maximum = (decimal)value; }
        decimal Clamp(double v)
        {
            decimal d = (decimal)v;
            return d < Minimum ? Minimum : d > Maximum ? Maximum : d;
        }
    }
}
