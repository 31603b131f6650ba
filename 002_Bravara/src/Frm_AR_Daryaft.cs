/*
 * Lets the user list, add, change and delete rows of Table_Avarez_Daryaft that belong to the
 * current ClsFunction.code_dy and to the IdAvarez and TAvarez values set on the form. Dgshow fills
 * the grid. Clicking a row, or releasing a key in the grid, loads that row into locked fields.
 * Edit unlocks them, and Save either updates the loaded row or inserts a new one; Reset then
 * clears everything and reloads the grid. The private Id field is the shared mode switch: empty
 * means a new record, and non-empty means a loaded row. Toolbar buttons and the F2, F8, F4 and F5
 * keys run the same methods, and each key acts only while its matching button is enabled.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Windows.Forms;

namespace Bravara
{
    public class Frm_AR_Daryaft : Form
    {
        internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        internal System.Windows.Forms.BindingNavigator BindingNavigator1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
        internal System.Windows.Forms.ToolStripButton SaveButton;
        internal System.Windows.Forms.ToolStripButton EditButton;
        internal System.Windows.Forms.ToolStripButton DeleteButton;
        internal System.Windows.Forms.ToolStripButton NewButton;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
        internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
        internal Janus.Windows.GridEX.GridEX DgF1;
        internal DevComponents.DotNetBar.LabelX labelX1;
        internal fensaro.TextboxX_chekadAll Mablagh;
        internal DevComponents.DotNetBar.LabelX labelX9;
        internal fensaro.TextboxX_chekadAll Tarikh;
        internal DevComponents.DotNetBar.LabelX labelX4;
        internal fensaro.TextboxX_chekadAll Sharh;
        internal DevComponents.DotNetBar.LabelX labelX3;
        internal fensaro.TextboxX_chekadAll Bank;
        internal DevComponents.DotNetBar.LabelX labelX2;
        internal fensaro.TextboxX_chekadAll ShomareFish;

        /// <summary>
        /// Owns the components created with it in InitializeComponent, namely the adorner and the
        /// binding navigator, and is disposed with the form.
        /// </summary>
        System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Disposes the component container only on an explicit dispose, then lets the base Form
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
        /// Builds the layout: the grid across the top, and entry fields below it whose TabIndex 1
        /// to 5 runs Tarikh, Mablagh, Bank, ShomareFish, Sharh. The toolbar buttons are wired to
        /// the Save, Edit, Delete and New handlers. KeyPreview is on so Frm_AR_Daryaft_KeyDown sees
        /// function keys before the focused field does, and Bank is read-only so its text can only
        /// be set from code.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            Janus.Windows.GridEX.GridEXLayout DgF1_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Daryaft));
            this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
            this.DgF1 = new Janus.Windows.GridEX.GridEX();
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.SaveButton = new System.Windows.Forms.ToolStripButton();
            this.EditButton = new System.Windows.Forms.ToolStripButton();
            this.DeleteButton = new System.Windows.Forms.ToolStripButton();
            this.NewButton = new System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.labelX4 = new DevComponents.DotNetBar.LabelX();
            this.Sharh = new fensaro.TextboxX_chekadAll();
            this.labelX3 = new DevComponents.DotNetBar.LabelX();
            this.Bank = new fensaro.TextboxX_chekadAll();
            this.labelX2 = new DevComponents.DotNetBar.LabelX();
            this.ShomareFish = new fensaro.TextboxX_chekadAll();
            this.labelX1 = new DevComponents.DotNetBar.LabelX();
            this.Mablagh = new fensaro.TextboxX_chekadAll();
            this.labelX9 = new DevComponents.DotNetBar.LabelX();
            this.Tarikh = new fensaro.TextboxX_chekadAll();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.DgF1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            this.PanelEx1.SuspendLayout();
            this.SuspendLayout();
            // 
            // OfficeFormAdorner1
            // 
            this.OfficeFormAdorner1.DocumentName = "                                                                                                                      دریافت عوارض";
            this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black;
            this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
            // 
            // DgF1
            // 
            this.DgF1.AlternatingColors = true;
            this.DgF1.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
            | System.Windows.Forms.AnchorStyles.Left)
            | System.Windows.Forms.AnchorStyles.Right)));
            this.DgF1.BackColor = System.Drawing.Color.WhiteSmoke;
            DgF1_DesignTimeLayout.LayoutString = resources.GetString("DgF1_DesignTimeLayout.LayoutString");
            this.DgF1.DesignTimeLayout = DgF1_DesignTimeLayout;
            this.DgF1.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextRow;
            this.DgF1.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgF1.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.DgF1.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgF1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgF1.GroupByBoxVisible = false;
            this.DgF1.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgF1.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgF1.Location = new System.Drawing.Point(8, 28);
            this.DgF1.Name = "DgF1";
            this.DgF1.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgF1.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgF1.ScrollBarWidth = 17;
            this.DgF1.Size = new System.Drawing.Size(864, 384);
            this.DgF1.TabIndex = 177;
            this.DgF1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgF1.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgF1_MouseUp);
            this.DgF1.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgF1_KeyUp);
            // 
            // BindingNavigator1
            // 
            this.BindingNavigator1.AddNewItem = null;
            this.BindingNavigator1.CountItem = null;
            this.BindingNavigator1.DeleteItem = null;
            this.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.BindingNavigator1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.BindingNavigatorSeparator,
            this.SaveButton,
            this.EditButton,
            this.DeleteButton,
            this.NewButton,
            this.BindingNavigatorSeparator1,
            this.HelpToolStripButton,
            this.toolStripSeparator});
            this.BindingNavigator1.Location = new System.Drawing.Point(0, 0);
            this.BindingNavigator1.MoveFirstItem = null;
            this.BindingNavigator1.MoveLastItem = null;
            this.BindingNavigator1.MoveNextItem = null;
            this.BindingNavigator1.MovePreviousItem = null;
            this.BindingNavigator1.Name = "BindingNavigator1";
            this.BindingNavigator1.PositionItem = null;
            this.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.BindingNavigator1.Size = new System.Drawing.Size(877, 25);
            this.BindingNavigator1.TabIndex = 178;
            this.BindingNavigator1.Text = "BindingNavigator1";
            // 
            // BindingNavigatorSeparator
            // 
            this.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
            this.BindingNavigatorSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // SaveButton
            // 
            this.SaveButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.SaveButton.Image = ((System.Drawing.Image)(resources.GetObject("SaveButton.Image")));
            this.SaveButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.SaveButton.Name = "SaveButton";
            this.SaveButton.Size = new System.Drawing.Size(23, 22);
            this.SaveButton.Text = "&ثبت - F4";
            this.SaveButton.Click += new System.EventHandler(this.SaveButton_Click);
            // 
            // EditButton
            // 
            this.EditButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.EditButton.Image = ((System.Drawing.Image)(resources.GetObject("EditButton.Image")));
            this.EditButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.EditButton.Name = "EditButton";
            this.EditButton.Size = new System.Drawing.Size(23, 22);
            this.EditButton.Text = "اصلاح - F8";
            this.EditButton.Click += new System.EventHandler(this.EditButton_Click);
            // 
            // DeleteButton
            // 
            this.DeleteButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.DeleteButton.Image = ((System.Drawing.Image)(resources.GetObject("DeleteButton.Image")));
            this.DeleteButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.DeleteButton.Name = "DeleteButton";
            this.DeleteButton.Size = new System.Drawing.Size(23, 22);
            this.DeleteButton.Text = "&حذف - F5";
            this.DeleteButton.Click += new System.EventHandler(this.DeleteButton_Click);
            // 
            // NewButton
            // 
            this.NewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.NewButton.Image = ((System.Drawing.Image)(resources.GetObject("NewButton.Image")));
            this.NewButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.NewButton.Name = "NewButton";
            this.NewButton.Size = new System.Drawing.Size(23, 22);
            this.NewButton.Text = "&جدید - F2";
            this.NewButton.Click += new System.EventHandler(this.NewButton_Click);
            // 
            // BindingNavigatorSeparator1
            // 
            this.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1";
            this.BindingNavigatorSeparator1.Size = new System.Drawing.Size(6, 25);
            // 
            // HelpToolStripButton
            // 
            this.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.HelpToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("HelpToolStripButton.Image")));
            this.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.HelpToolStripButton.Name = "HelpToolStripButton";
            this.HelpToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.HelpToolStripButton.Text = "راهنما";
            // 
            // toolStripSeparator
            // 
            this.toolStripSeparator.Name = "toolStripSeparator";
            this.toolStripSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // PanelEx1
            // 
            this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.labelX4);
            this.PanelEx1.Controls.Add(this.Sharh);
            this.PanelEx1.Controls.Add(this.labelX3);
            this.PanelEx1.Controls.Add(this.Bank);
            this.PanelEx1.Controls.Add(this.labelX2);
            this.PanelEx1.Controls.Add(this.ShomareFish);
            this.PanelEx1.Controls.Add(this.labelX1);
            this.PanelEx1.Controls.Add(this.Mablagh);
            this.PanelEx1.Controls.Add(this.labelX9);
            this.PanelEx1.Controls.Add(this.Tarikh);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Controls.Add(this.DgF1);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(877, 509);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 2;
            // 
            // labelX4
            // 
            this.labelX4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX4.AutoSize = true;
            this.labelX4.BackColor = System.Drawing.Color.Transparent;
            this.labelX4.Location = new System.Drawing.Point(668, 481);
            this.labelX4.Name = "labelX4";
            this.labelX4.Size = new System.Drawing.Size(24, 15);
            this.labelX4.TabIndex = 214;
            this.labelX4.Text = "شرح";
            // 
            // Sharh
            // 
            this.Sharh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Sharh.BackColor = System.Drawing.Color.White;
            this.Sharh.Border.Class = "TextBoxBorder";
            this.Sharh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.Sharh.Location = new System.Drawing.Point(186, 476);
            this.Sharh.MaxLength = 150;
            this.Sharh.Name = "Sharh";
            this.Sharh.NoeEjbariAll = fensaro.NoeEjbariAll.Optional;
            this.Sharh.ShortcutsEnabled = false;
            this.Sharh.Size = new System.Drawing.Size(474, 20);
            this.Sharh.TabIndex = 5;
            this.Sharh.TypeAll = fensaro.TypeAll.Text;
            this.Sharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.Sharh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Sharh_KeyDown);
            // 
            // labelX3
            // 
            this.labelX3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.Location = new System.Drawing.Point(671, 455);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(22, 15);
            this.labelX3.TabIndex = 212;
            this.labelX3.Text = "بانک";
            // 
            // Bank
            // 
            this.Bank.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Bank.BackColor = System.Drawing.Color.LemonChiffon;
            this.Bank.Border.Class = "TextBoxBorder";
            this.Bank.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.Bank.Location = new System.Drawing.Point(410, 450);
            this.Bank.MaxLength = 9;
            this.Bank.Name = "Bank";
            this.Bank.NoeEjbariAll = fensaro.NoeEjbariAll.Required;
            this.Bank.ReadOnly = true;
            this.Bank.ShortcutsEnabled = false;
            this.Bank.Size = new System.Drawing.Size(250, 20);
            this.Bank.TabIndex = 3;
            this.Bank.TypeAll = fensaro.TypeAll.Lookup;
            this.Bank.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.Bank.WatermarkText = "انتخاب با F1";
            this.Bank.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Bank_KeyDown);
            // 
            // labelX2
            // 
            this.labelX2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX2.AutoSize = true;
            this.labelX2.BackColor = System.Drawing.Color.Transparent;
            this.labelX2.Location = new System.Drawing.Point(350, 455);
            this.labelX2.Name = "labelX2";
            this.labelX2.Size = new System.Drawing.Size(57, 15);
            this.labelX2.TabIndex = 210;
            this.labelX2.Text = "شماره فیش";
            // 
            // ShomareFish
            // 
            this.ShomareFish.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ShomareFish.BackColor = System.Drawing.Color.LemonChiffon;
            this.ShomareFish.Border.Class = "TextBoxBorder";
            this.ShomareFish.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.ShomareFish.Location = new System.Drawing.Point(186, 450);
            this.ShomareFish.MaxLength = 20;
            this.ShomareFish.Name = "ShomareFish";
            this.ShomareFish.NoeEjbariAll = fensaro.NoeEjbariAll.Required;
            this.ShomareFish.ShortcutsEnabled = false;
            this.ShomareFish.Size = new System.Drawing.Size(158, 20);
            this.ShomareFish.TabIndex = 4;
            this.ShomareFish.TypeAll = fensaro.TypeAll.Text;
            this.ShomareFish.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX1
            // 
            this.labelX1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX1.AutoSize = true;
            this.labelX1.BackColor = System.Drawing.Color.Transparent;
            this.labelX1.Location = new System.Drawing.Point(376, 425);
            this.labelX1.Name = "labelX1";
            this.labelX1.Size = new System.Drawing.Size(22, 15);
            this.labelX1.TabIndex = 208;
            this.labelX1.Text = "مبلغ";
            // 
            // Mablagh
            // 
            this.Mablagh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Mablagh.BackColor = System.Drawing.Color.LemonChiffon;
            this.Mablagh.Border.Class = "TextBoxBorder";
            this.Mablagh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.Mablagh.Location = new System.Drawing.Point(186, 424);
            this.Mablagh.MaxLength = 15;
            this.Mablagh.Name = "Mablagh";
            this.Mablagh.NoeEjbariAll = fensaro.NoeEjbariAll.Required;
            this.Mablagh.ShortcutsEnabled = false;
            this.Mablagh.Size = new System.Drawing.Size(158, 20);
            this.Mablagh.TabIndex = 2;
            this.Mablagh.TypeAll = fensaro.TypeAll.Money;
            this.Mablagh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.Mablagh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Mablagh_KeyDown);
            // 
            // labelX9
            // 
            this.labelX9.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.Location = new System.Drawing.Point(666, 429);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new System.Drawing.Size(23, 15);
            this.labelX9.TabIndex = 206;
            this.labelX9.Text = "تاریخ";
            // 
            // Tarikh
            // 
            this.Tarikh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Tarikh.BackColor = System.Drawing.Color.LemonChiffon;
            this.Tarikh.Border.Class = "TextBoxBorder";
            this.Tarikh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.Tarikh.Location = new System.Drawing.Point(559, 424);
            this.Tarikh.MaxLength = 10;
            this.Tarikh.Name = "Tarikh";
            this.Tarikh.NoeEjbariAll = fensaro.NoeEjbariAll.Required;
            this.Tarikh.ShortcutsEnabled = false;
            this.Tarikh.Size = new System.Drawing.Size(101, 20);
            this.Tarikh.TabIndex = 1;
            this.Tarikh.TypeAll = fensaro.TypeAll.Date;
            this.Tarikh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // Frm_AR_Daryaft
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(877, 509);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "Frm_AR_Daryaft";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "دریافت عوارض";
            this.Load += new System.EventHandler(this.Frm_AR_Daryaft_Load);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Frm_AR_Daryaft_KeyDown);
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.DgF1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            this.ResumeLayout(false);
        }
        
        public Frm_AR_Daryaft()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Key of the row currently shown in the fields. It is empty while entering a new record,
        /// so Save takes the insert path and the 999999999 guard applies; DgF1_KeyUp or
        /// DgF1_MouseUp set it from the selected grid row.
        /// </summary>
        string Id = "";
        /// <summary>
        /// Bank and branch keys written by Save. Reset sets both to "0", and a grid row load sets
        /// them from code_b and code of the joined shobe_show row; being public, they can also be
        /// assigned from outside the form.
        /// </summary>
        public string IDBank = "";
        public string IDShobe = "";
        public string Mabkol_Daryaft="";
        /// <summary>
        /// IdAvarez and TAvarez narrow the listing in Dgshow and the update-or-insert check in
        /// Save, and IdAvarez also narrows the row load and Delete. Nothing here assigns them, so
        /// they must hold the intended values before the form loads, since Load runs Dgshow with
        /// them.
        /// </summary>
        public string IdAvarez = "";
        public string TAvarez = "";

        /// <summary>
        /// Doubles each single quote so a value can sit inside a '...' SQL literal, e.g. ab'c
        /// becomes ab''c; null becomes an empty string.
        /// </summary>
        static string SqlText(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }

        /// <summary>
        /// Reloads the grid with the rows for this code_dy, IdAvarez and TAvarez, ordered by Id and
        /// joined to shobe_show to get the bank name name_k.
        /// </summary>
        void Dgshow()
        {

            System.Data.DataTable Dt = new System.Data.DataTable();
            // The WHERE clause also requires shobe_show's code_a, code_sha, code_ba, code_da and
            // code_dy, trimmed and joined with '/', to equal the row's code_dy. Because this tests
            // shobe_show columns, a row with no matching shobe_show entry gets NULL there and is
            // left out despite the LEFT JOIN.
            Dt = ClsFunction.FunQry(false, " SELECT Table_Avarez_Daryaft.Id, Table_Avarez_Daryaft.Tarikh,Table_Avarez_Daryaft.Mablagh,Table_Avarez_Daryaft.IDBank,Table_Avarez_Daryaft.IDShobe,Table_Avarez_Daryaft.ShomareFish,Table_Avarez_Daryaft.Sharh, shobe_show.code, shobe_show.code_b,shobe_show.name_k from Table_Avarez_Daryaft left JOIN shobe_show  on Table_Avarez_Daryaft.IDBank = shobe_show.code_b and Table_Avarez_Daryaft.IDShobe= shobe_show.code where  Table_Avarez_Daryaft.code_dy='" + SqlText(ClsFunction.code_dy.Trim()) + "' and Table_Avarez_Daryaft.IdAvarez='" + SqlText(IdAvarez.ToString().Trim()) + "' and Table_Avarez_Daryaft.TAvarez='" + SqlText(TAvarez.ToString().Trim()) + "' and (ltrim(rtrim(shobe_show.code_a))+'/'+ltrim(rtrim(shobe_show.code_sha))+'/'+ltrim(rtrim(shobe_show.code_ba))+'/'+ltrim(rtrim(shobe_show.code_da))+'/'+ltrim(rtrim(shobe_show.code_dy)))=Table_Avarez_Daryaft.code_dy order by Id ");
            DgF1.DataSource = null;
            DgF1.DataSource = Dt;
            DgF1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
            // Columns are bound by position, so the design-time layout must keep at least six
            // columns in this order; column 0 holds Id, which the row handlers read back through
            // Cells[0].
            DgF1.RootTable.Columns[0].DataMember = "Id";
            DgF1.RootTable.Columns[1].DataMember = "Tarikh";
            DgF1.RootTable.Columns[2].DataMember = "Mablagh";
            DgF1.RootTable.Columns[3].DataMember = "name_k";
            DgF1.RootTable.Columns[4].DataMember = "ShomareFish";
            DgF1.RootTable.Columns[5].DataMember = "Sharh";
            DgF1.Row = -3;
        }
        /// <summary>
        /// Puts the form into new-record mode: Id empty, keys back to "0", all fields cleared and
        /// enabled, only New and Save enabled, grid reloaded and focus on Tarikh. A successful
        /// Save, Delete, New and Load all end here.
        /// </summary>
        public void Reset()
        {
            Id = "";
            IDBank = "0";
            IDShobe = "0";
            Tarikh.Text = "";
            Mablagh.Text = "";
            Bank.Text = "";
            ShomareFish.Text = "";
            Sharh.Text = "";
            Tarikh.Enabled = true;
            Mablagh.Enabled = true;
            Bank.Enabled = true;
            ShomareFish.Enabled = true;
            Sharh.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            NewButton.Enabled = true;
            SaveButton.Enabled = true;
            DgF1.Enabled = true;
            Dgshow();
            Tarikh.Focus();
        }
        private void SaveButton_Click(object sender, EventArgs e)
        {
            // Moving focus to the toolbar first lets the field being edited raise its Leave and
            // Validating events, so Save reads its final Text; F4 in Frm_AR_Daryaft_KeyDown
            // repeats these three steps.
            this.ActiveControl = BindingNavigator1;
            SaveButton.Select();
            Save();
        }
        /// <summary>
        /// Checks the inputs in tab order, stopping at the first problem with a message and focus
        /// on that field. It then asks for confirmation, updates the row keyed by Id if it exists
        /// or inserts a new one, and finally calls Reset.
        /// </summary>
        public void Save()
        {

            System.Data.DataTable Dt = new System.Data.DataTable();
            Dt = ClsFunction.FunQry(false, "select Id from Table_Avarez_Daryaft where Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' ");
            // New records are refused once a row with Id 999999999 exists in this code_dy; saving
            // a loaded row (Id non-empty) skips this guard.
            if (Dt.Rows.Count > 0 && string.IsNullOrEmpty(Id.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0,"کد بزرگتر از 9 رقم قابل ثبت نمی باشد","خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            if (string.IsNullOrEmpty(Tarikh.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا تاریخ را وارد نمائید","خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                Tarikh.Focus();
                return;
            }
            // The amount is tested as ClsFunction.Val converts it, not as typed, and that
            // converted value is also what gets stored.
            if (ClsFunction.Val(Mablagh.Text.Trim())==0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0,"لطفا مبلغ را وارد نمایید","خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                Mablagh.Focus();
                return;
            }
            // Bank is read-only, so this passes only once its text has been set from code, such as
            // by the grid row load. IDBank and IDShobe themselves are not checked, and after Reset
            // they hold "0".
            if (string.IsNullOrEmpty(Bank.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0,"لطفا بانک را انتخاب نمائید","خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                Bank.Focus();
                return;
            }
            if (string.IsNullOrEmpty(ShomareFish.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0,"لطفا شماره فیش را وارد نمائید","خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                ShomareFish.Focus();
                return;
            }
            DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0,"آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            // Any answer other than Yes keeps the fields as entered and returns focus to Tarikh.
            if (!(dr == DialogResult.Yes))
            {
                Tarikh.Focus();
                return;
            }
            System.Data.DataTable Dt2 = new System.Data.DataTable();
            // Decides update versus insert: for a new record Id is empty, so this normally finds
            // nothing and the insert branch runs.
            Dt2 = ClsFunction.FunQry(false, "select Id from Table_Avarez_Daryaft where Id ='" + SqlText(Id.Trim()) + "' and IdAvarez ='" + SqlText(IdAvarez.ToString().Trim()) + "' and TAvarez='" + SqlText(TAvarez.ToString().Trim()) + "' and code_dy='" + ClsFunction.code_dy + "' ");
            if (Dt2.Rows.Count > 0)
            {
                // Text columns go through toPersianSQL inside N'...' literals, Tarikh through
                // SqlText, and numeric values through Val; the WHERE matches on Id and code_dy.
                ClsFunction.FunQry(false , "update Table_Avarez_Daryaft set Sharh=N'" + ClsFunction.toPersianSQL(Sharh.Text.Trim()) + "',Tarikh='" + SqlText(Tarikh.Text.Trim()) + "',Mablagh='" + ClsFunction.Val(Mablagh.Text.Trim()).ToString() + "',IDBank='" + ClsFunction.Val(IDBank.Trim()).ToString() + "',IDShobe='" + ClsFunction.Val(IDShobe.Trim()).ToString() + "',ShomareFish=N'" + ClsFunction.toPersianSQL(ShomareFish.Text.Trim()) + "' where Id = '" + SqlText(Id.Trim()) + "' and   code_dy='" + ClsFunction.code_dy + "' ");
            }
            else
            {

                // The new Id comes from ClsFunction.MaxId for this table. The row is stamped with
                // the current code_dy, IdAvarez and TAvarez so that Dgshow lists it.
                ClsFunction.FunQry(false, "insert into Table_Avarez_Daryaft(Id,IdAvarez,code_dy,Tarikh,Mablagh,IDBank,IDShobe,ShomareFish,Sharh,TAvarez) values ('" + ClsFunction.MaxId("Table_Avarez_Daryaft", Id.Trim(), "") + "','" + SqlText(IdAvarez.ToString().Trim()) + "','" + ClsFunction.code_dy.Trim() + "','" + SqlText(Tarikh.Text.Trim()) + "',N'" + ClsFunction.Val(Mablagh.Text).ToString() + "',N'" + ClsFunction.Val(IDBank.Trim()).ToString() + "',N'" + ClsFunction.Val(IDShobe.Trim()).ToString() + "',N'" + ClsFunction.toPersianSQL(ShomareFish.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(Sharh.Text.Trim()) + "','" + SqlText(TAvarez.ToString().Trim()) + "')"); 
            }

            // Returning to new-record mode also reloads the grid, which then shows the saved row.
            Reset();
        }



        private void NewButton_Click(object sender, EventArgs e)
        {
            Reset();
        }

        private void EditButton_Click(object sender, EventArgs e)
        {
            Edit();
        }
        /// <summary>
        /// After confirmation, unlocks the fields of the row loaded from the grid and disables the
        /// grid, so the selected row, and with it Id, cannot change mid-edit. Id stays set, which
        /// sends the next Save down the update path; this is also the only place DeleteButton is
        /// enabled.
        /// </summary>
        public void Edit()
        {
            DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0,"آیا می خواهید عوارض فوق اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (!(dr==DialogResult.Yes))
            {
                return;
            }

            Tarikh.Enabled = true;
            Mablagh.Enabled = true;
            Bank.Enabled = true;
            ShomareFish.Enabled = true;
            Sharh.Enabled = true;
            DgF1.Enabled = false;
            Tarikh.Focus();
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
        }

        private void DeleteButton_Click(object sender, EventArgs e)
        {
            Delete();
        }
        /// <summary>
        /// Removes the loaded row, matched on Id, IdAvarez and code_dy, after confirmation and
        /// returns to new-record mode. The button and F5 reach it only after Edit has enabled
        /// DeleteButton.
        /// </summary>
        public void Delete()
        {
            System.Data.DataTable Dt = new System.Data.DataTable();
            Dt = ClsFunction.FunQry(false, " select Id from Table_Avarez_Daryaft where  Id ='" + SqlText(Id.Trim()) + "' and IdAvarez ='" + SqlText(IdAvarez.ToString().Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
            DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0," آیا می خواهید عوارض فوق حذف شود؟ ","پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (!(dr == DialogResult.Yes))
            {
                Tarikh.Focus();
                return;
            }
            ClsFunction.FunQry(false , "delete from Table_Avarez_Daryaft  where Id='" + SqlText(Id.Trim()) + "' and IdAvarez ='" + SqlText(IdAvarez.ToString().Trim()) + "' and  code_dy='" + ClsFunction.code_dy + "'");
            Reset();
        }

        private void Sharh_KeyDown(object sender, KeyEventArgs e)
        {
            // Sharh is last in tab order, so Enter or Down there moves focus to the toolbar, where
            // F4 or the Save button follows.
            if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Down) this.ActiveControl = BindingNavigator1;
        }

        /// <summary>
        /// Runs because KeyPreview is on, so these keys work whichever field has focus. Each
        /// shortcut checks its button's Enabled flag, so the keyboard follows the same mode rules
        /// as the toolbar; Escape closes the form.
        /// </summary>
        private void Frm_AR_Daryaft_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Escape)
            {
                Close();
            }
            if (e.KeyCode == Keys.F2)
            {
                if (NewButton.Enabled == true)
                {
                    Reset();
                }
                else { return; }
            }
            if (e.KeyCode == Keys.F8)
            {
                if (EditButton.Enabled == true)
                {
                    Edit();
                }
                else { return; }
            }
            if (e.KeyCode == Keys.F4)
            {
                    if (SaveButton.Enabled == true)
                    {
                        this.ActiveControl = BindingNavigator1;
                        SaveButton.Select();
                        Save();
                    }
                    else { return; }
            }

            if (e.KeyCode == Keys.F5)
            {
                if (DeleteButton.Enabled == true)
                {
                    Delete();
                }
                else { return; }
            }
        }

        /// <summary>
        /// F1 on Bank opens Classfrm.Frm_AR_Daryaft_F1 modally, setting its title each time; Enter
        /// in Mablagh opens the same dialog.
        /// </summary>
        private void Bank_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.Frm_AR_Daryaft_F1.Text = "انتخاب عوارض دریافتی";
                Classfrm.Frm_AR_Daryaft_F1.ShowDialog();
            }
        }

        private void Frm_AR_Daryaft_Load(object sender, EventArgs e)
        {
            // Reset runs Dgshow again, so the grid is filled twice on load.
            Dgshow();
            Reset();
        }

        /// <summary>
        /// Loads the grid's current row into the fields in read-only view mode. It re-reads the row
        /// by Id, IdAvarez and code_dy with an INNER JOIN to shobe_show, takes IDBank and IDShobe
        /// from the matching code_b and code, shows name_k in Bank, and enables only New and Edit.
        /// DgF1_MouseUp does the same, so keep both in step.
        /// </summary>
        private void DgF1_KeyUp(object sender, KeyEventArgs e)
        {
            // Nothing is loaded when no row is current or when its first cell, the Id column, is
            // null.
            if (DgF1.CurrentRow == null || DgF1.CurrentRow.Cells[0].Value == null) return;
            System.Data.DataTable Dt = new System.Data.DataTable();
            Dt = ClsFunction.FunQry(false, " SELECT  Table_Avarez_Daryaft.Tarikh,Table_Avarez_Daryaft.Mablagh,Table_Avarez_Daryaft.IDBank,Table_Avarez_Daryaft.IDShobe,Table_Avarez_Daryaft.ShomareFish,Table_Avarez_Daryaft.Sharh, shobe_show.code, shobe_show.code_b,shobe_show.name_k from Table_Avarez_Daryaft INNER JOIN shobe_show  on Table_Avarez_Daryaft.IDBank = shobe_show.code_b and Table_Avarez_Daryaft.IDShobe= shobe_show.code and  Table_Avarez_Daryaft.code_dy='" + SqlText(ClsFunction.code_dy.Trim()) + "' and Table_Avarez_Daryaft.Id='" + SqlText(DgF1.CurrentRow.Cells[0].Value.ToString()) + "' and Table_Avarez_Daryaft.IdAvarez ='" + SqlText(IdAvarez.ToString().Trim()) + "'");
            // A row without a matching shobe_show entry returns no data here, so the fields keep
            // their previous contents and mode.
            if (Dt.Rows.Count == 0) return;
            Id = DgF1.CurrentRow.Cells[0].Value.ToString();
            IDBank = Dt.Rows[0]["code_b"].ToString();
            IDShobe = Dt.Rows[0]["code"].ToString();
            Tarikh.Text = Dt.Rows[0]["Tarikh"].ToString();
            Mablagh.Text = Dt.Rows[0]["Mablagh"].ToString();
            ShomareFish.Text = Dt.Rows[0]["ShomareFish"].ToString();
            Bank.Text = Dt.Rows[0]["name_k"].ToString();
            Sharh.Text = Dt.Rows[0]["Sharh"].ToString();
            Tarikh.Enabled = false;
            Mablagh.Enabled = false;
            Bank.Enabled = false;
            ShomareFish.Enabled = false;
            Sharh.Enabled = false;
            SaveButton.Enabled = false;
            DeleteButton.Enabled = false;
            NewButton.Enabled = true;
            EditButton.Enabled = true;
        }

        /// <summary>
        /// Same load as DgF1_KeyUp, run when a mouse button is released over the grid.
        /// </summary>
        private void DgF1_MouseUp(object sender, MouseEventArgs e)
        {
            if (DgF1.CurrentRow == null || DgF1.CurrentRow.Cells[0].Value == null) return;
            System.Data.DataTable Dt = new System.Data.DataTable();
            Dt = ClsFunction.FunQry(false, " SELECT  Table_Avarez_Daryaft.Tarikh,Table_Avarez_Daryaft.Mablagh,Table_Avarez_Daryaft.IDBank,Table_Avarez_Daryaft.IDShobe,Table_Avarez_Daryaft.ShomareFish,Table_Avarez_Daryaft.Sharh, shobe_show.code, shobe_show.code_b,shobe_show.name_k from Table_Avarez_Daryaft INNER JOIN shobe_show  on Table_Avarez_Daryaft.IDBank = shobe_show.code_b and Table_Avarez_Daryaft.IDShobe= shobe_show.code and  Table_Avarez_Daryaft.code_dy='" + SqlText(ClsFunction.code_dy.Trim()) + "' and Table_Avarez_Daryaft.Id='" + SqlText(DgF1.CurrentRow.Cells[0].Value.ToString()) + "' and Table_Avarez_Daryaft.IdAvarez ='" + SqlText(IdAvarez.ToString().Trim()) + "'");
            if (Dt.Rows.Count == 0) return;

            Id = DgF1.CurrentRow.Cells[0].Value.ToString();
            IDBank = Dt.Rows[0]["code_b"].ToString();
            IDShobe = Dt.Rows[0]["code"].ToString();
            Tarikh.Text = Dt.Rows[0]["Tarikh"].ToString();
            Mablagh.Text = Dt.Rows[0]["Mablagh"].ToString();
            ShomareFish.Text = Dt.Rows[0]["ShomareFish"].ToString();
            Bank.Text = Dt.Rows[0]["name_k"].ToString();
            Sharh.Text = Dt.Rows[0]["Sharh"].ToString();
            Tarikh.Enabled = false;
            Mablagh.Enabled = false;
            Bank.Enabled = false;
            ShomareFish.Enabled = false;
            Sharh.Enabled = false;
            SaveButton.Enabled = false;
            DeleteButton.Enabled = false;
            NewButton.Enabled = true;
            EditButton.Enabled = true;
        }

        private void Mablagh_KeyDown(object sender, KeyEventArgs e)
        {
            // Enter is marked handled so it goes no further. It opens the same dialog as F1 in
            // Bank, and focus moves to Bank once the modal dialog closes.
            if (e.KeyCode == Keys.Enter)
            {
                e.Handled = true;
                Classfrm.Frm_AR_Daryaft_F1.Text = "انتخاب عوارض دریافتی";
                Classfrm.Frm_AR_Daryaft_F1.ShowDialog();
                Bank.Focus();
            }
        }

    }
}
