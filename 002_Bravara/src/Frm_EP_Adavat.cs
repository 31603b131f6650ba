/*
 * Maintains the rows of Table_EP_Tarif that belong to one lookup list, chosen by this form's title
 * text (stored as FormName) together with ClsFunction.code_dy. A read-only grid lists the rows,
 * and a bottom panel edits code, name, description and an inactive flag. Picking a grid row copies
 * its first cell into TId, and TId_TextChanged then loads that row and locks the panel for
 * viewing. Edit marks the row Flag='1' and disables TId. Save treats a disabled TId as an update
 * and an enabled one as an insert, and FormClosing refuses to close while TId is disabled. Closing
 * only hides and resets the form, so one instance is reused, and F2, F8, F4 and F5 act like the
 * enabled toolbar buttons.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Data.OleDb;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Text;
using System.Windows.Forms;
using CrystalDecisions.Shared;
using DevComponents.DotNetBar;
using DevComponents.DotNetBar.Controls;
using DevComponents.DotNetBar.SuperGrid;
using FarsiMessageBox;
using Janus.Windows.GridEX;
using Janus.Windows.GridEX.EditControls;
using Janus.Windows.UI;
using Janus.Windows.UI.Dock;
using fensaro;
using CrystalDecisions.CrystalReports.Engine;
using Bravara;

namespace Bravara
{
    public class Frm_EP_Adavat : Form
    {
        internal PanelEx PanelEx1;
        internal BindingNavigator BindingNavigator1;
        internal ToolStripSeparator BindingNavigatorSeparator;
        internal ToolStripButton SaveToolStripButton;
        internal ToolStripButton DeleteButton;
        internal ToolStripButton NewButton;
        internal ToolStripSeparator BindingNavigatorSeparator1;
        internal ToolStripButton HelpToolStripButton;
        internal ToolStripSeparator toolStripSeparator;
        internal ToolStripButton EditButton;
        internal GridEX Dg;
        internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
        private DevComponents.DotNetBar.TabControl tabControl1;
        private TabControlPanel tabControlPanel1;
        internal TextboxX_fensaroAll TSharh;
        internal LabelX labelX1;
        internal TextboxX_fensaroAll TName;
        internal CheckBoxX Chgherfaal;
        internal LabelX labelX3;
        internal TextboxX_fensaroAll TId;
        internal LabelX labelX4;
        private TabItem tabItem1;
        private ToolStripButton ExportExcelButton;

        /// <summary>
        /// Owns the non-visual components created with it (tab item, navigator, adorner), so
        /// Dispose can release them together.
        /// </summary>
        private IContainer components = null;

        public Frm_EP_Adavat()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Disposes the component container only on an explicit dispose, then lets the base form
        /// release its controls.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && components != null)
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Builds the fixed 1020x650 borderless right-to-left layout, with the grid filling the
        /// space above the bottom tab panel. KeyPreview is on so Form_EP_Adavat_KeyDown sees the
        /// function keys before the focused control does. Layout is suspended while controls are
        /// added and resumed at the end.
        /// </summary>
        private void InitializeComponent()
        {
            components = new Container();
            GridEXLayout Dg_DesignTimeLayout = new GridEXLayout();
            ComponentResourceManager resources = new ComponentResourceManager(typeof(Frm_EP_Adavat));
            PanelEx1 = new PanelEx();
            Dg = new GridEX();
            tabControl1 = new DevComponents.DotNetBar.TabControl();
            tabControlPanel1 = new TabControlPanel();
            TSharh = new TextboxX_fensaroAll();
            labelX1 = new LabelX();
            TName = new TextboxX_fensaroAll();
            Chgherfaal = new CheckBoxX();
            labelX3 = new LabelX();
            TId = new TextboxX_fensaroAll();
            labelX4 = new LabelX();
            tabItem1 = new TabItem(components);
            BindingNavigator1 = new BindingNavigator(components);
            BindingNavigatorSeparator = new ToolStripSeparator();
            SaveToolStripButton = new ToolStripButton();
            EditButton = new ToolStripButton();
            DeleteButton = new ToolStripButton();
            NewButton = new ToolStripButton();
            ExportExcelButton = new ToolStripButton();
            BindingNavigatorSeparator1 = new ToolStripSeparator();
            HelpToolStripButton = new ToolStripButton();
            toolStripSeparator = new ToolStripSeparator();
            OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(components);
            PanelEx1.SuspendLayout();
            ((ISupportInitialize)Dg).BeginInit();
            ((ISupportInitialize)tabControl1).BeginInit();
            tabControl1.SuspendLayout();
            tabControlPanel1.SuspendLayout();
            ((ISupportInitialize)BindingNavigator1).BeginInit();
            BindingNavigator1.SuspendLayout();
            ((ISupportInitialize)OfficeFormAdorner1).BeginInit();
            SuspendLayout();
            // 
            // PanelEx1
            // 
            PanelEx1.CanvasColor = SystemColors.Control;
            PanelEx1.ColorSchemeStyle = eDotNetBarStyle.Office2007;
            PanelEx1.Controls.Add(Dg);
            PanelEx1.Controls.Add(tabControl1);
            PanelEx1.Controls.Add(BindingNavigator1);
            PanelEx1.Dock = DockStyle.Fill;
            PanelEx1.Location = new Point(0, 0);
            PanelEx1.Name = "PanelEx1";
            PanelEx1.Size = new Size(1020, 650);
            PanelEx1.Style.Alignment = StringAlignment.Center;
            PanelEx1.Style.BackColor1.ColorSchemePart = eColorSchemePart.PanelBackground;
            PanelEx1.Style.BackColor2.ColorSchemePart = eColorSchemePart.PanelBackground2;
            PanelEx1.Style.Border = eBorderType.SingleLine;
            PanelEx1.Style.BorderColor.ColorSchemePart = eColorSchemePart.PanelBorder;
            PanelEx1.Style.ForeColor.ColorSchemePart = eColorSchemePart.PanelText;
            PanelEx1.Style.GradientAngle = 90;
            PanelEx1.TabIndex = 2;
            // 
            // Dg
            // 
            Dg.AlternatingColors = true;
            Dg.BackColor = Color.WhiteSmoke;
            Dg.DefaultFilterRowComparison = FilterConditionOperator.Contains;
            Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
            Dg.DesignTimeLayout = Dg_DesignTimeLayout;
            Dg.Dock = DockStyle.Fill;
            Dg.FilterMode = FilterMode.Automatic;
            Dg.FilterRowUpdateMode = FilterRowUpdateMode.WhenValueChanges;
            Dg.FlatBorderColor = SystemColors.InactiveCaptionText;
            Dg.Font = new Font("Tahoma", 8.25f);
            Dg.GroupByBoxVisible = false;
            Dg.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            Dg.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            Dg.Location = new Point(0, 25);
            Dg.Margin = new Padding(0);
            Dg.Name = "Dg";
            Dg.RowFormatStyle.BackColor = Color.WhiteSmoke;
            Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            Dg.ScrollBarWidth = 17;
            Dg.Size = new Size(1020, 512);
            Dg.TabIndex = 176;
            Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            Dg.KeyUp += new KeyEventHandler(Dg_KeyUp);
            Dg.MouseDown += new MouseEventHandler(Dg_MouseDown);
            // 
            // tabControl1
            // 
            tabControl1.BackColor = Color.Transparent;
            tabControl1.CanReorderTabs = false;
            tabControl1.Controls.Add(tabControlPanel1);
            tabControl1.Dock = DockStyle.Bottom;
            tabControl1.Location = new Point(0, 537);
            tabControl1.Name = "tabControl1";
            tabControl1.SelectedTabFont = new Font("Tahoma", 8f, FontStyle.Bold);
            tabControl1.SelectedTabIndex = 0;
            tabControl1.Size = new Size(1020, 113);
            tabControl1.TabIndex = 185;
            tabControl1.TabLayoutType = eTabLayoutType.FixedWithNavigationBox;
            tabControl1.Tabs.Add(tabItem1);
            tabControl1.TabsVisible = false;
            tabControl1.Text = "مشخصات مکان خصوصی";
            // 
            // tabControlPanel1
            // 
            tabControlPanel1.Controls.Add(TSharh);
            tabControlPanel1.Controls.Add(labelX1);
            tabControlPanel1.Controls.Add(TName);
            tabControlPanel1.Controls.Add(Chgherfaal);
            tabControlPanel1.Controls.Add(labelX3);
            tabControlPanel1.Controls.Add(TId);
            tabControlPanel1.Controls.Add(labelX4);
            tabControlPanel1.Dock = DockStyle.Fill;
            tabControlPanel1.Location = new Point(0, 26);
            tabControlPanel1.Name = "tabControlPanel1";
            tabControlPanel1.Padding = new Padding(1);
            tabControlPanel1.Size = new Size(1020, 87);
            tabControlPanel1.Style.BackColor1.Color = Color.FromArgb(142, 179, 231);
            tabControlPanel1.Style.BackColor2.Color = Color.FromArgb(223, 237, 254);
            tabControlPanel1.Style.Border = eBorderType.SingleLine;
            tabControlPanel1.Style.BorderColor.Color = Color.FromArgb(59, 97, 156);
            tabControlPanel1.Style.BorderSide = eBorderSide.Left | eBorderSide.Right | eBorderSide.Bottom;
            tabControlPanel1.Style.GradientAngle = 90;
            tabControlPanel1.TabIndex = 1;
            tabControlPanel1.TabItem = tabItem1;
            // 
            // TSharh
            // 
            TSharh.Anchor = AnchorStyles.None;
            TSharh.BackColor = Color.White;
            TSharh.Border.Class = "TextBoxBorder";
            TSharh.FocusHighlightColor = Color.FromArgb(255, 255, 192);
            TSharh.Location = new Point(221, 59);
            TSharh.Margin = new Padding(0);
            TSharh.MaxLength = 200;
            TSharh.Name = "TSharh";
            TSharh.NoeEjbariAll = NoeEjbariAll.Ekhtiari;
            TSharh.Size = new Size(521, 20);
            TSharh.TabIndex = 3;
            TSharh.TypeAll = TypeAll.Text;
            TSharh.WatermarkBehavior = eWatermarkBehavior.HideNonEmpty;
            TSharh.KeyDown += new KeyEventHandler(TSharh_KeyDown);
            // 
            // labelX1
            // 
            labelX1.Anchor = AnchorStyles.None;
            labelX1.AutoSize = true;
            labelX1.BackColor = Color.Transparent;
            labelX1.Location = new Point(777, 60);
            labelX1.Margin = new Padding(0);
            labelX1.Name = "labelX1";
            labelX1.Size = new Size(24, 15);
            labelX1.TabIndex = 49;
            labelX1.Text = "شرح";
            // 
            // TName
            // 
            TName.Anchor = AnchorStyles.None;
            TName.BackColor = Color.LemonChiffon;
            TName.Border.Class = "TextBoxBorder";
            TName.FocusHighlightColor = Color.FromArgb(255, 255, 192);
            TName.ForeColor = SystemColors.WindowText;
            TName.Location = new Point(221, 33);
            TName.Margin = new Padding(0);
            TName.MaxLength = 200;
            TName.Name = "TName";
            TName.NoeEjbariAll = NoeEjbariAll.Ejbari;
            TName.Size = new Size(521, 20);
            TName.TabIndex = 2;
            TName.TypeAll = TypeAll.Text;
            TName.WatermarkBehavior = eWatermarkBehavior.HideNonEmpty;
            // 
            // Chgherfaal
            // 
            Chgherfaal.Anchor = AnchorStyles.None;
            Chgherfaal.AutoSize = true;
            Chgherfaal.BackColor = Color.Transparent;
            Chgherfaal.Location = new Point(219, 12);
            Chgherfaal.Margin = new Padding(0);
            Chgherfaal.Name = "Chgherfaal";
            Chgherfaal.RightToLeft = RightToLeft.No;
            Chgherfaal.Size = new Size(59, 15);
            Chgherfaal.TabIndex = 9999999;
            Chgherfaal.Text = "غیر فعال";
            // 
            // labelX3
            // 
            labelX3.Anchor = AnchorStyles.None;
            labelX3.AutoSize = true;
            labelX3.BackColor = Color.Transparent;
            labelX3.Location = new Point(786, 8);
            labelX3.Margin = new Padding(0);
            labelX3.Name = "labelX3";
            labelX3.Size = new Size(13, 15);
            labelX3.TabIndex = 44;
            labelX3.Text = "کد";
            // 
            // TId
            // 
            TId.Anchor = AnchorStyles.None;
            TId.BackColor = Color.White;
            TId.Border.Class = "TextBoxBorder";
            TId.FocusHighlightColor = Color.FromArgb(255, 255, 192);
            TId.Location = new Point(574, 7);
            TId.Margin = new Padding(0);
            TId.MaxLength = 6;
            TId.Name = "TId";
            TId.NoeEjbariAll = NoeEjbariAll.Ekhtiari;
            TId.ShortcutsEnabled = false;
            TId.Size = new Size(168, 20);
            TId.TabIndex = 1;
            TId.TypeAll = TypeAll.number;
            TId.WatermarkBehavior = eWatermarkBehavior.HideNonEmpty;
            TId.TextChanged += new EventHandler(TId_TextChanged);
            // 
            // labelX4
            // 
            labelX4.Anchor = AnchorStyles.None;
            labelX4.AutoSize = true;
            labelX4.BackColor = Color.Transparent;
            labelX4.Location = new Point(783, 34);
            labelX4.Margin = new Padding(0);
            labelX4.Name = "labelX4";
            labelX4.Size = new Size(15, 15);
            labelX4.TabIndex = 46;
            labelX4.Text = "نام";
            // 
            // tabItem1
            // 
            tabItem1.AttachedControl = tabControlPanel1;
            tabItem1.Name = "tabItem1";
            tabItem1.Text = "";
            // 
            // BindingNavigator1
            // 
            BindingNavigator1.AddNewItem = null;
            BindingNavigator1.CountItem = null;
            BindingNavigator1.DeleteItem = null;
            BindingNavigator1.GripStyle = ToolStripGripStyle.Hidden;
            BindingNavigator1.Items.AddRange(new ToolStripItem[] { BindingNavigatorSeparator, SaveToolStripButton, EditButton, DeleteButton, NewButton, ExportExcelButton, BindingNavigatorSeparator1, HelpToolStripButton, toolStripSeparator });
            BindingNavigator1.Location = new Point(0, 0);
            BindingNavigator1.MoveFirstItem = null;
            BindingNavigator1.MoveLastItem = null;
            BindingNavigator1.MoveNextItem = null;
            BindingNavigator1.MovePreviousItem = null;
            BindingNavigator1.Name = "BindingNavigator1";
            BindingNavigator1.PositionItem = null;
            BindingNavigator1.RightToLeft = RightToLeft.No;
            BindingNavigator1.Size = new Size(1020, 25);
            BindingNavigator1.TabIndex = 34;
            BindingNavigator1.Text = "BindingNavigator1";
            // 
            // BindingNavigatorSeparator
            // 
            BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
            BindingNavigatorSeparator.Size = new Size(6, 25);
            // 
            // SaveToolStripButton
            // 
            SaveToolStripButton.DisplayStyle = ToolStripItemDisplayStyle.Image;
            SaveToolStripButton.Image = (Image)resources.GetObject("SaveToolStripButton.Image");
            SaveToolStripButton.ImageTransparentColor = Color.Magenta;
            SaveToolStripButton.Name = "SaveToolStripButton";
            SaveToolStripButton.Size = new Size(23, 22);
            SaveToolStripButton.Text = "&ثبت - F4";
            SaveToolStripButton.Click += new EventHandler(SaveToolStripButton_Click);
            // 
            // EditButton
            // 
            EditButton.DisplayStyle = ToolStripItemDisplayStyle.Image;
            EditButton.Image = (Image)resources.GetObject("EditButton.Image");
            EditButton.ImageTransparentColor = Color.Magenta;
            EditButton.Name = "EditButton";
            EditButton.Size = new Size(23, 22);
            EditButton.Text = "اصلاح - F8";
            EditButton.Click += new EventHandler(EditButton_Click);
            // 
            // DeleteButton
            // 
            DeleteButton.DisplayStyle = ToolStripItemDisplayStyle.Image;
            DeleteButton.Image = (Image)resources.GetObject("DeleteButton.Image");
            DeleteButton.ImageTransparentColor = Color.Magenta;
            DeleteButton.Name = "DeleteButton";
            DeleteButton.Size = new Size(23, 22);
            DeleteButton.Text = "&حذف - F5";
            DeleteButton.Click += new EventHandler(DeleteButton_Click);
            // 
            // NewButton
            // 
            NewButton.DisplayStyle = ToolStripItemDisplayStyle.Image;
            NewButton.Image = (Image)resources.GetObject("NewButton.Image");
            NewButton.ImageTransparentColor = Color.Magenta;
            NewButton.Name = "NewButton";
            NewButton.Size = new Size(23, 22);
            NewButton.Text = "&جدید - F2";
            NewButton.Click += new EventHandler(NewButton_Click);
            // 
            // ExportExcelButton
            // 
            ExportExcelButton.DisplayStyle = ToolStripItemDisplayStyle.Image;
            ExportExcelButton.Image = Properties.Resources.Export_Excel32;
            ExportExcelButton.ImageTransparentColor = Color.Magenta;
            ExportExcelButton.Name = "ExportExcelButton";
            ExportExcelButton.Size = new Size(23, 22);
            ExportExcelButton.Text = "ارسال به ایکسل";
            ExportExcelButton.Click += new EventHandler(ExportExcelButton_Click);
            // 
            // BindingNavigatorSeparator1
            // 
            BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1";
            BindingNavigatorSeparator1.Size = new Size(6, 25);
            // 
            // HelpToolStripButton
            // 
            HelpToolStripButton.DisplayStyle = ToolStripItemDisplayStyle.Image;
            HelpToolStripButton.Image = (Image)resources.GetObject("HelpToolStripButton.Image");
            HelpToolStripButton.ImageTransparentColor = Color.Magenta;
            HelpToolStripButton.Name = "HelpToolStripButton";
            HelpToolStripButton.Size = new Size(23, 22);
            HelpToolStripButton.Text = "راهنما";
            // 
            // toolStripSeparator
            // 
            toolStripSeparator.Name = "toolStripSeparator";
            toolStripSeparator.Size = new Size(6, 25);
            // 
            // OfficeFormAdorner1
            // 
            OfficeFormAdorner1.DocumentName = "                                                        معرفی ادوات";
            OfficeFormAdorner1.Form = this;
            OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black;
            OfficeFormAdorner1.Office2007CustomColor = Color.Empty;
            // 
            // Frm_EP_Adavat
            // 
            AutoScaleDimensions = new SizeF(6f, 13f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(1020, 650);
            Controls.Add(PanelEx1);
            Font = new Font("Tahoma", 8f);
            FormBorderStyle = FormBorderStyle.None;
            KeyPreview = true;
            MaximizeBox = false;
            MaximumSize = new Size(1020, 650);
            MinimizeBox = false;
            MinimumSize = new Size(1020, 650);
            Name = "Frm_EP_Adavat";
            RightToLeft = RightToLeft.Yes;
            ShowIcon = false;
            ShowInTaskbar = false;
            StartPosition = FormStartPosition.CenterScreen;
            Tag = "";
            FormClosing += new FormClosingEventHandler(Form_EP_Adavat_FormClosing);
            Load += new EventHandler(Form_EP_Adavat_Load);
            Shown += new EventHandler(Form_EP_Adavat_Shown);
            VisibleChanged += new EventHandler(Frm_EP_Adavat_VisibleChanged);
            KeyDown += new KeyEventHandler(Form_EP_Adavat_KeyDown);
            PanelEx1.ResumeLayout(false);
            PanelEx1.PerformLayout();
            ((ISupportInitialize)Dg).EndInit();
            ((ISupportInitialize)tabControl1).EndInit();
            tabControl1.ResumeLayout(false);
            tabControlPanel1.ResumeLayout(false);
            tabControlPanel1.PerformLayout();
            ((ISupportInitialize)BindingNavigator1).EndInit();
            BindingNavigator1.ResumeLayout(false);
            BindingNavigator1.PerformLayout();
            ((ISupportInitialize)OfficeFormAdorner1).EndInit();
            ResumeLayout(false);
        }

        /// <summary>
        /// Chooses the row dgshow selects after reloading: 1 moves to the last row (set after
        /// Save), and 0 assigns Row = -3 (set by New, Delete, Shown and closing); any other value
        /// leaves the grid's own choice.
        /// </summary>
        public int dgcount = 0;
        /// <summary>
        /// Name and description captured when Edit starts, so Save can log only the fields that
        /// changed.
        /// </summary>
        private string GabliName = "";
        private string GabliSharh = "";

        /// <summary>
        /// Enter or Down in the last field moves focus to the toolbar instead of leaving it in the
        /// text box.
        /// </summary>
        private void TSharh_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return || e.KeyCode == Keys.Down)
            {
                ActiveControl = BindingNavigator1;
            }
        }

        /// <summary>
        /// Empty on purpose here: loading happens in the Shown handler through Reset.
        /// </summary>
        private void Form_EP_Adavat_Load(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Returns the panel to new-entry state: clears the grid filter, reloads the grid, then
        /// empties and unlocks the fields. Any exception from clearing the filter is ignored.
        /// </summary>
        public void Reset()
        {
            try
            {
                Dg.RootTable.FilterCondition = null;
            }
            catch (Exception ex)
            {
            }
            // Reload happens before the fields are cleared, so the grid row chosen by dgcount is
            // in place when TId is emptied below.
            dgshow();
            TName.Text = "";
            TSharh.Text = "";
            Chgherfaal.Checked = false;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            SaveToolStripButton.Enabled = true;
            TName.Enabled = true;
            TSharh.Enabled = true;
            Chgherfaal.Enabled = true;
            // Emptying TId fires TId_TextChanged, which sets TId.Enabled = true in both of its
            // branches; this is what leaves edit mode. It only fires when TId actually held text.
            TId.Text = "";
            Dg.Enabled = true;
            TName.Focus();
        }

        /// <summary>
        /// Rebinds the grid to every row of this list for the current code_dy, ordered by Id.
        /// </summary>
        public void dgshow()
        {
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select * from Table_EP_Tarif where FormName = N'" + Text.Trim() + "' and code_dy='" + ClsFunction.code_dy + "'  order by Id");
            try
            {
                // Clears the old binding first so the new table replaces it completely; a failure
                // here is ignored.
                Dg.DataSource = null;
            }
            catch (Exception ex)
            {
            }
            Dg.DataSource = dt;
            // Editing in the grid is switched off, so every change goes through the panel and
            // Save.
            Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            // After a save the newest row is expected last in Id order, so the last row is
            // selected.
            if (dgcount == 1)
            {
                try
                {
                    Dg.Row = Dg.RowCount - 1;
                }
                catch (Exception ex)
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    Dg.Row = -3;
                }
                catch (Exception ex)
                {
                }
            }
            TName.Focus();
        }

        private void SaveToolStripButton_Click(object sender, EventArgs e)
        {
            Save();
        }

        /// <summary>
        /// Runs the checks in order: the six-digit limit for a new code, a non-empty name, and no
        /// other row of this list with the same name. It then asks for confirmation and inserts or
        /// updates. Each failed check shows a message and stops without touching the table.
        /// </summary>
        public void Save()
        {
            DataTable dt = new DataTable();
            // A row with Id '999999' means the six-digit range (TId.MaxLength is 6) is used up.
            // The check blocks only new entries, which have an empty TId.
            dt = ClsFunction.FunQry(false, "select Id from Table_EP_Tarif where FormName = N'" + ClsFunction.toPersianSQL(Text.Trim()) + "' and Id ='999999' and code_dy='" + ClsFunction.code_dy + "' ");
            if (dt.Rows.Count > 0 & string.IsNullOrEmpty(TId.Text.Trim()))
            {
                MsgBox.ShowMessage(0, "کد بزرگتر از 6 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else if (string.IsNullOrEmpty(TName.Text.Trim()))
            {
                MsgBox.ShowMessage(0, "لطفا نام را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                TName.Focus();
            }
            else
            {
                DataTable dt1 = new DataTable();
                // Excludes the row's own Id so an unchanged name can be saved on edit. For a new
                // entry TId is empty, so every row with the same name counts.
                dt1 = ClsFunction.FunQry(false, "select Id from Table_EP_Tarif where FormName = N'" + ClsFunction.toPersianSQL(Text.Trim()) + "' and Name = N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "' and Id <>'" + EscapeQuotes(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                if (dt1.Rows.Count > 0)
                {
                    MsgBox.ShowMessage(0, "نام فوق  قبلا با کد " + dt1.Rows[0][0] + " ثبت شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    TName.Focus();
                }
                else
                {
                    DialogResult Res = MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (Res != DialogResult.Yes)
                    {
                        TName.Focus();
                    }
                    else
                    {

                        // TId.Enabled is the mode switch: enabled means a new row, and disabled
                        // (set by Edit) means an update of the row in TId.
                        if (TId.Enabled)
                        {
                            // The new Id comes from ClsFunction.MaxId, given the table, the TId
                            // text and an extra filter on FormName. Gheyrefaal is written as the
                            // bool's text, "True" or "False".
                            ClsFunction.FunQry(false, " insert into Table_EP_Tarif(Id,code_dy,Name,Sharh,FormName,Gheyrefaal)values('" + ClsFunction.MaxId("Table_EP_Tarif", TId.Text.Trim(), "and FormName = N'" + ClsFunction.toPersianSQL(Text.Trim()) + "'") + "','" + ClsFunction.code_dy + "',N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Text.Trim()) + "','" + Chgherfaal.Checked + "')  ");
                            string sharh = "";
                            // Calls MaxId again after the insert and subtracts 1 to name the code
                            // just written. For example, a result of 8 logs code 7.
                            sharh = "کد:" + (Convert.ToInt32(ClsFunction.MaxId("Table_EP_Tarif", TId.Text.Trim(), "and FormName = N'" + ClsFunction.toPersianSQL(Text.Trim()) + "'")) - 1) + " نام: " + TName.Text.Trim();
                            if (TSharh.Text.Trim() != "")
                                sharh = sharh + "شرح:" + TSharh.Text.Trim();
                            // Passes the user id, the Shamsi date of Classfrm.dRemoteDate, an
                            // unpadded time (9:05:03 becomes "9:5:3"), the action label, the form
                            // title and the text built above to ClsFunction.Amalkard.
                            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", Text.Trim(), sharh, "");
                            sharh = "";
                            // Marks that the reload should select the last row, where the new Id
                            // is expected.
                            dgcount = 1;
                            Reset();
                        }
                        else if (!TId.Enabled)
                        {
                            // Setting Flag back to '0' releases the lock that Edit placed on this
                            // row.
                            ClsFunction.FunQry(false, "update Table_EP_Tarif set Name = N'" + ClsFunction.toPersianSQL(TName.Text.Trim()) + "', Sharh = N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "', Flag = '0',Gheyrefaal = '" + Chgherfaal.Checked + "' where Id = '" + EscapeQuotes(TId.Text.Trim()) + "' and  FormName = N'" + ClsFunction.toPersianSQL(Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "' ");
                            string sharh = "";
                            // Builds a text of only the changed fields. For example, a renamed row
                            // with the same description yields just the name part with a trailing
                            // comma.
                            if (GabliName.Trim() != TName.Text.Trim())
                            {
                                sharh = "نام:" + TName.Text.Trim() + ",";
                            }
                            if (GabliSharh.Trim() != TSharh.Text.Trim())
                            {
                                sharh = sharh + "شرح:" + TSharh.Text.Trim();
                            }

                            // Nothing is passed to Amalkard when neither name nor description
                            // changed. Chgherfaal is not compared, so a change to it alone records
                            // nothing.
                            if (sharh != "")
                            {
                                ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", Text.Trim(), "", "کد: " + TId.Text.Trim() + "," + sharh);
                            }

                            sharh = "";
                            dgcount = 1;
                            Reset();
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Copies the first cell of the current row into TId, which triggers TId_TextChanged to
        /// load the row. The exception raised when no row is current is ignored.
        /// </summary>
        private void Dg_MouseDown(object sender, MouseEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch (Exception ex)
            {
            }
        }

        /// <summary>
        /// Same as the mouse handler, so moving through rows with the keyboard also loads the row.
        /// </summary>
        private void Dg_KeyUp(object sender, KeyEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch (Exception ex)
            {
            }
        }
        /// <summary>
        /// Looks up the typed or copied code in this list. A match shows it read-only with Edit
        /// available. No match clears and unlocks the fields for a new entry under that code.
        /// </summary>
        private void TId_TextChanged(object sender, EventArgs e)
        {
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select * from Table_EP_Tarif where FormName=N'" + ClsFunction.toPersianSQL(Text.Trim()) + "' and Id='" + EscapeQuotes(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count > 0)
            {
                // Columns are read by position 3, 4 and 6 of select *, so this depends on the
                // table's column order. If several rows match, the last one is used.
                TName.Text = dt.Rows[dt.Rows.Count - 1][3].ToString();
                TSharh.Text = dt.Rows[dt.Rows.Count - 1][4].ToString();
                // Convert.ToBoolean accepts only "True" or "False" text, which is what Save stores
                // and what a bit column's ToString yields.
                Chgherfaal.Checked = Convert.ToBoolean(dt.Rows[dt.Rows.Count - 1][6].ToString());
                TName.Enabled = false;
                TId.Enabled = true;
                TSharh.Enabled = false;
                Chgherfaal.Enabled = false;
                SaveToolStripButton.Enabled = false;
                EditButton.Enabled = true;
                NewButton.Enabled = true;
            }
            if (dt.Rows.Count < 1)
            {
                TId.Enabled = true;
                TName.Text = "";
                TSharh.Text = "";
                Chgherfaal.Checked = false;
                TName.Enabled = true;
                TSharh.Enabled = true;
                Chgherfaal.Enabled = true;
                SaveToolStripButton.Enabled = true;
                NewButton.Enabled = true;
                EditButton.Enabled = false;
            }
        }

        private void NewButton_Click(object sender, EventArgs e)
        {
            dgcount = 0;
            Reset();
        }

        private void EditButton_Click(object sender, EventArgs e)
        {
            Edit();
        }
        /// <summary>
        /// Refuses when the row already has Flag='1'. Otherwise, after confirmation, it sets
        /// Flag='1', saves the old name and description, disables TId and the grid so the selected
        /// code cannot change, and enables Save and Delete. New stays disabled, so only Save or
        /// Delete leave this state.
        /// </summary>
        public void Edit()
        {
            DataTable dt = new DataTable();
            dt = ClsFunction.FunQry(false, "select * from Table_EP_Tarif where FormName = N'" + ClsFunction.toPersianSQL(Text.Trim()) + "' and Id='" + EscapeQuotes(TId.Text.Trim()) + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count > 0)
            {
                MsgBox.ShowMessage(0, "کد  " + TId.Text.Trim() + " توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                DialogResult Res = MsgBox.ShowMessage(0, "آیا می خواهید کد " + TId.Text.Trim() + "اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (Res != DialogResult.Yes)
                {
                    TName.Focus();
                }
                else
                {
                    GabliName = TName.Text.Trim();
                    GabliSharh = TSharh.Text.Trim();
                    ClsFunction.FunQry(false, "update Table_EP_Tarif set Flag='1' where Id='" + EscapeQuotes(TId.Text.Trim()) + "' and  FormName=N'" + ClsFunction.toPersianSQL(Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
                    TId.Enabled = false;
                    TName.Enabled = true;
                    TSharh.Enabled = true;
                    Chgherfaal.Enabled = true;
                    NewButton.Enabled = false;
                    SaveToolStripButton.Enabled = true;
                    DeleteButton.Enabled = true;
                    EditButton.Enabled = false;
                    Dg.Enabled = false;
                    TName.Focus();
                }
            }

        }


        /// <summary>
        /// Escape closes Classfrm.F1Form_EP_Adavat if it is visible, otherwise this form. Each
        /// function key acts only while its toolbar button is enabled, so the keys follow the same
        /// mode rules as the buttons.
        /// </summary>
        private void Form_EP_Adavat_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape)
            {
                if (Classfrm.F1Form_EP_Adavat.Visible)
                {
                    Classfrm.F1Form_EP_Adavat.Close();
                }
                else
                {
                    // Close goes through FormClosing, which hides the form or, in edit mode, keeps
                    // it visible. The tab page and Articles entries titled like this form are
                    // removed only if it ended up hidden, and errors are ignored.
                    Close();
                    try
                    {
                        if (Visible == false)
                        {
                            Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[Text.Trim()]);
                            Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == Text.Trim());
                        }
                    }
                    catch (Exception ex)
                    {
                    }
                }
            }
            if (e.KeyCode == Keys.F2)
            {
                if (NewButton.Enabled == true)
                {
                    dgcount = 0;
                    Reset();
                }
                else
                {
                    return;
                }
            }
            if (e.KeyCode == Keys.F8)
            {
                if (EditButton.Enabled == true)
                {
                    Edit();
                }
                else
                {
                    return;
                }
            }
            if (e.KeyCode == Keys.F4)
            {
                if (SaveToolStripButton.Enabled == true)
                {
                    Save();
                }
                else
                {
                    return;
                }
            }
            if (e.KeyCode == Keys.F5)
            {
                if (DeleteButton.Enabled == true)
                {
                    Delete();
                }
                else
                {
                    return;
                }
            }
        }

        /// <summary>
        /// Every close is cancelled, so the instance is never disposed this way. In edit mode it
        /// shows a message and stays open. Otherwise it calls Classfrm.SForm_EP_F1.DgShowNesbat
        /// when F1Form_EP_Adavat is visible, then hides and resets to new-entry state.
        /// </summary>
        private void Form_EP_Adavat_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (!TId.Enabled)
            {
                MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
                return;
            }
            if (Classfrm.F1Form_EP_Adavat.Visible)
            {
                Classfrm.SForm_EP_F1.DgShowNesbat();
            }
            e.Cancel = true;
            Hide();
            dgcount = 0;
            Reset();
        }

        private void DeleteButton_Click(object sender, EventArgs e)
        {
            Delete();
        }
        /// <summary>
        /// Doubles single quotes so the value stays inside a quoted SQL literal, e.g. a'b becomes
        /// a''b. It is applied to TId values, while names go through ClsFunction.toPersianSQL.
        /// </summary>
        private static string EscapeQuotes(string value)
        {
            return value.Replace("'", "''");
        }

        /// <summary>
        /// Chooses the table and column to search for uses of this code by the form's title. A
        /// title not listed leaves dt empty, so deletion goes ahead with no usage check. Delete is
        /// enabled only in edit mode, after Edit.
        /// </summary>
        public void Delete()
        {
            DataTable dt = new DataTable();
            string id = EscapeQuotes(TId.Text.Trim());

            if (Text.Trim() == "نسبت خانوادگی")
            {
                dt = ClsFunction.FunQry(false, "select Id from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' and Nesbat='" + id + "'");
            }
            if (Text.Trim() == "انواع شغل")
            {
                dt = ClsFunction.FunQry(false, "select Id from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' and Shoghl='" + id + "'");
            }
            if (Text.Trim() == "مدارک تحصیلی")
            {
                dt = ClsFunction.FunQry(false, "select Id from Table_ER_Khanevar_Afrad where code_dy='" + ClsFunction.code_dy + "' and Tahsilat='" + id + "'");
            }
            if (Text.Trim() == "انواع ادوات")
            {
                dt = ClsFunction.FunQry(false, "select Id from Table_ER_Adavat where code_dy='" + ClsFunction.code_dy + "' and Noe='" + id + "'");
            }
            if (Text.Trim() == "انواع زمین")
            {
                dt = ClsFunction.FunQry(false, "select Id from Table_ER_Zamin where code_dy='" + ClsFunction.code_dy + "' and NoeZamin='" + id + "'");
            }
            if (Text.Trim() == "انواع کاربری")
            {
                dt = ClsFunction.FunQry(false, "select Id from Table_ER_Zamin where code_dy='" + ClsFunction.code_dy + "' and Karbari='" + id + "'");
            }
            if (Text.Trim() == "انواع اماکن")
            {
                // This list is checked in two tables at once by a union of both lookups.
                dt = ClsFunction.FunQry(false, "select Id from Table_ER_Amaken_Kh where code_dy='" + ClsFunction.code_dy + "' and NoeZamin='" + id + "' union select Id from Table_ER_Amaken_Om where code_dy='" + ClsFunction.code_dy + "' and NoeZamin='" + id + "'");
            }
            if (Text.Trim() == "انواع صنف")
            {
                dt = ClsFunction.FunQry(false, "select Id from Table_ER_Parvane where code_dy='" + ClsFunction.code_dy + "' and NoeSenf='" + id + "'");
            }
            if (Text.Trim() == "نوع ساختمان")
            {
                dt = ClsFunction.FunQry(false, "select Id from Table_ER_Amaken_Kh where code_dy='" + ClsFunction.code_dy + "' and NoeSakhteman='" + id + "'");
            }


            if (dt.Rows.Count > 0)
            {
                MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " در فرم های دیگر استفاده شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
            else
            {
                DialogResult Res = MsgBox.ShowMessage(0, " آیا می خواهید کد" + TId.Text.Trim() + "حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (Res != DialogResult.Yes)
                {
                    TName.Focus();
                }
                else
                {
                    // Removes the row by Id, form title and code_dy. The Flag set by Edit goes
                    // with it, and Reset below leaves edit mode.
                    ClsFunction.FunQry(false, "delete from Table_EP_Tarif  where Id='" + id + "' and  FormName = N'" + Text.Trim() + "' and code_dy='" + ClsFunction.code_dy + "'");
                    string sharh;
                    sharh = "";
                    sharh = "کد:" + TId.Text.Trim() + " نام: " + TName.Text.Trim();
                    if (TSharh.Text.Trim() != "")
                        sharh = sharh + "شرح::" + TSharh.Text.Trim();
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Convert.ToString(Classfrm.dRemoteDate.Hour) + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", Text.Trim(), sharh, "");
                    sharh = "";

                    dgcount = 0;
                    Reset();
                }
            }
        }

        /// <summary>
        /// Form.Shown fires only on the first display, and later closes only hide the form. So this
        /// view entry and the initial Reset happen once per instance.
        /// </summary>
        private void Form_EP_Adavat_Shown(object sender, EventArgs e)
        {
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", Text.Trim(), "", "");
            dgcount = 0;
            Reset();
            TName.Focus();
        }

        /// <summary>
        /// Puts the cursor in the name field each time the hidden form is shown or hidden again.
        /// </summary>
        private void Frm_EP_Adavat_VisibleChanged(object sender, EventArgs e)
        {
            TName.Focus();
        }

        /// <summary>
        /// Writes the grid's data, taken through ClsFunction.GetDataSetFromJanusGridEx, to the
        /// chosen .xlsx file, defaulting the file name to the form title. A failed export returns
        /// silently. The file is opened afterwards only when Table_TanZimat_deh has a row with
        /// ShowExcel='1'.
        /// </summary>
        private void ExportExcelButton_Click(object sender, EventArgs e)
        {
            string filename = string.Empty;
            SaveFileDialog save = new SaveFileDialog();
            save.Filter = "Excel files |*.xlsx";
            save.FilterIndex = 2;
            save.RestoreDirectory = true;
            save.FileName = Text;
            if (save.ShowDialog() == DialogResult.OK)
            {
                filename = save.FileName;
                try
                {
                    string strFilePath = filename;
                    CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), strFilePath);
                }
                catch (Exception ex)
                {
                    return;
                }
                try
                {
                    DataTable dt = new DataTable();
                    dt = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dt.Rows.Count > 0)
                    {
                        Process.Start(filename);
                    }
                }
                catch (Exception ex)
                {
                }
            }
        }

    }
}
