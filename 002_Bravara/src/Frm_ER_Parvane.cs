/*
 * Lets a user browse, add, edit and delete rows of Table_ER_Parvane for the current
 * ClsFunction.code_dy; the owner and the trade type are stored as ids and shown as names.
 * Selecting a grid row writes its Id into TId, and TId's TextChanged handler loads that row into
 * the detail fields and into the dtr snapshot. TId.Enabled is the mode switch: enabled for a new
 * or a viewed record, disabled while a record is being edited. Edit marks the row with Flag='1' as
 * a lock, and Save either inserts under an id from ClsFunction.MaxId or updates the row and sets
 * Flag back to '0'. Inserts, updates that change something, and deletes are logged through
 * ClsFunction.Amalkard. Reset returns the form to the new-record state, and closing, when it is
 * allowed, only hides the form so the same instance is shown again.
 */
using System;
using System.Collections.Generic;
using System.Text;
using System.Windows.Forms;
using System.Data;
using System.Diagnostics;
using DevComponents.DotNetBar.Controls;
using Janus.Data;
using FarsiMessageBox;
using calriro;
using DevComponents.DotNetBar;
using Janus.Windows.GridEX;

namespace Bravara
{
/// <summary>
/// A single form instance is kept and reused: FormClosing cancels the close and hides the form, so
/// field values and dtr stay alive between showings until Reset clears them.
/// </summary>
public class Frm_ER_Parvane : System.Windows.Forms.Form
    {
        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        internal Janus.Windows.GridEX.GridEX Dg;
        internal System.Windows.Forms.BindingNavigator BindingNavigator1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
        internal System.Windows.Forms.ToolStripButton SaveButton;
        internal System.Windows.Forms.ToolStripButton EditButton;
        internal System.Windows.Forms.ToolStripButton DeleteButton;
        internal System.Windows.Forms.ToolStripButton NewButton;
        internal System.Windows.Forms.ToolStripButton PrintToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
        internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
        private DevComponents.DotNetBar.TabControl tabControl1;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel1;
        private System.Windows.Forms.GroupBox groupBox3;
        /// <summary>
        /// Permit date, permit number and description are saved as typed text; TDate is limited to
        /// 10 characters.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll TDate;
        internal fensaro.TextboxX_fensaroAll TSharh;
        internal DevComponents.DotNetBar.LabelX labelX5;
        internal DevComponents.DotNetBar.LabelX labelX10;
        internal fensaro.TextboxX_fensaroAll TShomareParvane;
        internal DevComponents.DotNetBar.LabelX labelX11;
        internal DevComponents.DotNetBar.LabelX labelX12;
        /// <summary>
        /// Shows the trade-type name, while Tag holds its Table_EP_Tarif Id; Save requires a
        /// non-empty Tag, so the text has to be resolved through TNoeSenf_Leave or the F1 picker.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll TNoeSenf;
        private System.Windows.Forms.GroupBox groupBox4;
        /// <summary>
        /// Filled only by the last-name lookup or by loading a record; the designer leaves it
        /// disabled, so the user cannot type into it.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll TCodeMelli;
        internal DevComponents.DotNetBar.LabelX labelX13;
        internal DevComponents.DotNetBar.LabelX labelX14;
        internal DevComponents.DotNetBar.LabelX labelX15;
        /// <summary>
        /// Text is the owner's last name, and Tag holds the CodeKhanevar that is saved into the
        /// LastName column of Table_ER_Parvane.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll TLastName;
        /// <summary>
        /// Text is the owner's first name, and Tag holds the household member Id that is saved into
        /// the Name column; like TCodeMelli it is disabled and filled by lookup.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll TName;
        internal DevComponents.DotNetBar.LabelX labelX16;
        /// <summary>
        /// Saved as the GheyreFaal column through bool.ToString, so the SQL receives 'True' or
        /// 'False'.
        /// </summary>
        internal DevComponents.DotNetBar.Controls.CheckBoxX ChGheyrefaal;
        /// <summary>
        /// Record Id and mode switch. The designer limits it to 9 characters, and each text change
        /// runs a database lookup through TId_TextChanged.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll TId;
        private DevComponents.DotNetBar.TabItem tabItem1;
        private System.Windows.Forms.ToolStripButton ExportExcelButton;
        internal System.Windows.Forms.ToolStripButton toolStripButton1;
        /// <summary>
        /// Read-only display of ClsFunction.Name_dy; F1 here or ButtonX5 switches the working
        /// code_dy and reloads the form.
        /// </summary>
        internal fensaro.TextboxX_fensaroAll TDeh;
        internal DevComponents.DotNetBar.LabelX LDeh;
        internal DevComponents.DotNetBar.ButtonX ButtonX5;
        /// <summary>
        /// Id of the row that CreateCodeForZamayem inserts ahead of time.
        /// </summary>
        private string idafradForZamayem;
        /// <summary>
        /// Standard designer disposal: it releases the component container (tab item and navigator)
        /// before the base form cleans up its controls.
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
        /// Designer layout. KeyPreview is on, so Form_ER_Parvane_KeyDown sees F2, F4, F5, F8 and
        /// Escape before the focused control does. TCodeMelli and TName start disabled, and TDeh is
        /// read-only. The toolbar buttons, grid mouse and key events, and the text-box Leave, KeyUp
        /// and KeyDown handlers are all wired here.
        /// </summary>
        private void InitializeComponent()
        {
            components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_ER_Parvane));
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.ButtonX5 = new DevComponents.DotNetBar.ButtonX();
            this.TDeh = new fensaro.TextboxX_fensaroAll();
            this.LDeh = new DevComponents.DotNetBar.LabelX();
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.tabControl1 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel1 = new DevComponents.DotNetBar.TabControlPanel();
            this.groupBox3 = new System.Windows.Forms.GroupBox();
            this.TDate = new fensaro.TextboxX_fensaroAll();
            this.TSharh = new fensaro.TextboxX_fensaroAll();
            this.labelX5 = new DevComponents.DotNetBar.LabelX();
            this.labelX10 = new DevComponents.DotNetBar.LabelX();
            this.TShomareParvane = new fensaro.TextboxX_fensaroAll();
            this.labelX11 = new DevComponents.DotNetBar.LabelX();
            this.labelX12 = new DevComponents.DotNetBar.LabelX();
            this.TNoeSenf = new fensaro.TextboxX_fensaroAll();
            this.groupBox4 = new System.Windows.Forms.GroupBox();
            this.TCodeMelli = new fensaro.TextboxX_fensaroAll();
            this.labelX13 = new DevComponents.DotNetBar.LabelX();
            this.labelX14 = new DevComponents.DotNetBar.LabelX();
            this.labelX15 = new DevComponents.DotNetBar.LabelX();
            this.TLastName = new fensaro.TextboxX_fensaroAll();
            this.TName = new fensaro.TextboxX_fensaroAll();
            this.labelX16 = new DevComponents.DotNetBar.LabelX();
            this.ChGheyrefaal = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.TId = new fensaro.TextboxX_fensaroAll();
            this.tabItem1 = new DevComponents.DotNetBar.TabItem(this.components);
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.SaveButton = new System.Windows.Forms.ToolStripButton();
            this.EditButton = new System.Windows.Forms.ToolStripButton();
            this.DeleteButton = new System.Windows.Forms.ToolStripButton();
            this.NewButton = new System.Windows.Forms.ToolStripButton();
            this.PrintToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.ExportExcelButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripButton1 = new System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.PanelEx1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl1)).BeginInit();
            this.tabControl1.SuspendLayout();
            this.tabControlPanel1.SuspendLayout();
            this.groupBox3.SuspendLayout();
            this.groupBox4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            this.SuspendLayout();
            // 
            // PanelEx1
            // 
            this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.ButtonX5);
            this.PanelEx1.Controls.Add(this.TDeh);
            this.PanelEx1.Controls.Add(this.LDeh);
            this.PanelEx1.Controls.Add(this.Dg);
            this.PanelEx1.Controls.Add(this.tabControl1);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(1014, 621);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 8;
            // 
            // ButtonX5
            // 
            this.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.ButtonX5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.ButtonX5.BackColor = System.Drawing.Color.Transparent;
            this.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat;
            this.ButtonX5.Image = ((System.Drawing.Image)(resources.GetObject("ButtonX5.Image")));
            this.ButtonX5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top;
            this.ButtonX5.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            this.ButtonX5.Location = new System.Drawing.Point(523, 2);
            this.ButtonX5.Name = "ButtonX5";
            this.ButtonX5.Size = new System.Drawing.Size(22, 19);
            this.ButtonX5.TabIndex = 257;
            this.ButtonX5.Tooltip = "انتخاب دهیاری";
            this.ButtonX5.Click += new System.EventHandler(this.ButtonX5_Click);
            // 
            // TDeh
            // 
            this.TDeh.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.TDeh.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TDeh.Border.Class = "TextBoxBorder";
            this.TDeh.Location = new System.Drawing.Point(550, 2);
            this.TDeh.MaxLength = 200;
            this.TDeh.Name = "TDeh";
            this.TDeh.NoeEjbariAll = fensaro.NoeEjbariAll.Read;
            this.TDeh.ReadOnly = true;
            this.TDeh.ShortcutsEnabled = false;
            this.TDeh.Size = new System.Drawing.Size(417, 20);
            this.TDeh.TabIndex = 256;
            this.TDeh.TypeAll = fensaro.TypeAll.General;
            this.TDeh.WatermarkText = "انتخاب با F1";
            this.TDeh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TDeh_KeyDown);
            // 
            // LDeh
            // 
            this.LDeh.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.LDeh.AutoSize = true;
            this.LDeh.BackColor = System.Drawing.Color.Transparent;
            this.LDeh.Location = new System.Drawing.Point(973, 5);
            this.LDeh.Name = "LDeh";
            this.LDeh.Size = new System.Drawing.Size(35, 15);
            this.LDeh.TabIndex = 255;
            this.LDeh.Text = "دهیاری";
            // 
            // Dg
            // 
            this.Dg.AlternatingColors = true;
            this.Dg.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
            this.Dg.DesignTimeLayout = Dg_DesignTimeLayout;
            this.Dg.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Dg.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg.GroupByBoxVisible = false;
            this.Dg.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far;
            this.Dg.Location = new System.Drawing.Point(0, 25);
            this.Dg.Name = "Dg";
            this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.ScrollBarWidth = 17;
            this.Dg.Size = new System.Drawing.Size(1014, 449);
            this.Dg.TabIndex = 175;
            this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.Dg.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Dg_MouseDown);
            this.Dg.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyUp);
            // 
            // tabControl1
            // 
            this.tabControl1.BackColor = System.Drawing.Color.Transparent;
            this.tabControl1.CanReorderTabs = false;
            this.tabControl1.Controls.Add(this.tabControlPanel1);
            this.tabControl1.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl1.Location = new System.Drawing.Point(0, 474);
            this.tabControl1.Name = "tabControl1";
            this.tabControl1.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl1.SelectedTabIndex = 0;
            this.tabControl1.Size = new System.Drawing.Size(1014, 147);
            this.tabControl1.TabIndex = 190;
            this.tabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl1.Tabs.Add(this.tabItem1);
            this.tabControl1.TabsVisible = false;
            this.tabControl1.Text = "مشخصات مکان خصوصی";
            // 
            // tabControlPanel1
            // 
            this.tabControlPanel1.Controls.Add(this.groupBox3);
            this.tabControlPanel1.Controls.Add(this.groupBox4);
            this.tabControlPanel1.Controls.Add(this.labelX16);
            this.tabControlPanel1.Controls.Add(this.ChGheyrefaal);
            this.tabControlPanel1.Controls.Add(this.TId);
            this.tabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel1.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel1.Name = "tabControlPanel1";
            this.tabControlPanel1.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel1.Size = new System.Drawing.Size(1014, 121);
            this.tabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel1.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom)
                        | DevComponents.DotNetBar.eBorderSide.Left)));
            this.tabControlPanel1.Style.GradientAngle = 90;
            this.tabControlPanel1.TabIndex = 1;
            this.tabControlPanel1.TabItem = this.tabItem1;
            // 
            // groupBox3
            // 
            this.groupBox3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.groupBox3.BackColor = System.Drawing.Color.Transparent;
            this.groupBox3.Controls.Add(this.TDate);
            this.groupBox3.Controls.Add(this.TSharh);
            this.groupBox3.Controls.Add(this.labelX5);
            this.groupBox3.Controls.Add(this.labelX10);
            this.groupBox3.Controls.Add(this.TShomareParvane);
            this.groupBox3.Controls.Add(this.labelX11);
            this.groupBox3.Controls.Add(this.labelX12);
            this.groupBox3.Controls.Add(this.TNoeSenf);
            this.groupBox3.Location = new System.Drawing.Point(28, 47);
            this.groupBox3.Name = "groupBox3";
            this.groupBox3.Size = new System.Drawing.Size(780, 67);
            this.groupBox3.TabIndex = 187;
            this.groupBox3.TabStop = false;
            this.groupBox3.Text = "مشخصات پروانه کسب";
            // 
            // TDate
            // 
            this.TDate.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TDate.Border.Class = "TextBoxBorder";
            this.TDate.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDate.Location = new System.Drawing.Point(290, 13);
            this.TDate.MaxLength = 10;
            this.TDate.Name = "TDate";
            this.TDate.NoeEjbariAll = fensaro.NoeEjbariAll.Read;
            this.TDate.Size = new System.Drawing.Size(167, 20);
            this.TDate.TabIndex = 4;
            this.TDate.TypeAll = fensaro.TypeAll.Date;
            this.TDate.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TSharh
            // 
            this.TSharh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TSharh.Border.Class = "TextBoxBorder";
            this.TSharh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharh.Location = new System.Drawing.Point(31, 39);
            this.TSharh.MaxLength = 200;
            this.TSharh.Name = "TSharh";
            this.TSharh.NoeEjbariAll = fensaro.NoeEjbariAll.Read;
            this.TSharh.Size = new System.Drawing.Size(654, 20);
            this.TSharh.TabIndex = 6;
            this.TSharh.TypeAll = fensaro.TypeAll.General;
            this.TSharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
            // 
            // labelX5
            // 
            this.labelX5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX5.AutoSize = true;
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.Location = new System.Drawing.Point(463, 14);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(23, 15);
            this.labelX5.TabIndex = 75;
            this.labelX5.Text = "تاریخ";
            // 
            // labelX10
            // 
            this.labelX10.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX10.AutoSize = true;
            this.labelX10.BackColor = System.Drawing.Color.Transparent;
            this.labelX10.Location = new System.Drawing.Point(708, 14);
            this.labelX10.Name = "labelX10";
            this.labelX10.Size = new System.Drawing.Size(42, 15);
            this.labelX10.TabIndex = 74;
            this.labelX10.Text = "نوع صنف";
            // 
            // TShomareParvane
            // 
            this.TShomareParvane.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TShomareParvane.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TShomareParvane.Border.Class = "TextBoxBorder";
            this.TShomareParvane.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TShomareParvane.Location = new System.Drawing.Point(31, 13);
            this.TShomareParvane.MaxLength = 100;
            this.TShomareParvane.Name = "TShomareParvane";
            this.TShomareParvane.NoeEjbariAll = fensaro.NoeEjbariAll.Read;
            this.TShomareParvane.Size = new System.Drawing.Size(167, 20);
            this.TShomareParvane.TabIndex = 5;
            this.TShomareParvane.TypeAll = fensaro.TypeAll.General;
            this.TShomareParvane.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX11
            // 
            this.labelX11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX11.AutoSize = true;
            this.labelX11.BackColor = System.Drawing.Color.Transparent;
            this.labelX11.Location = new System.Drawing.Point(726, 40);
            this.labelX11.Name = "labelX11";
            this.labelX11.Size = new System.Drawing.Size(24, 15);
            this.labelX11.TabIndex = 71;
            this.labelX11.Text = "شرح";
            // 
            // labelX12
            // 
            this.labelX12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX12.AutoSize = true;
            this.labelX12.BackColor = System.Drawing.Color.Transparent;
            this.labelX12.Location = new System.Drawing.Point(203, 14);
            this.labelX12.Name = "labelX12";
            this.labelX12.Size = new System.Drawing.Size(58, 15);
            this.labelX12.TabIndex = 67;
            this.labelX12.Text = "شماره پروانه";
            // 
            // TNoeSenf
            // 
            this.TNoeSenf.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNoeSenf.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TNoeSenf.Border.Class = "TextBoxBorder";
            this.TNoeSenf.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TNoeSenf.Location = new System.Drawing.Point(518, 13);
            this.TNoeSenf.MaxLength = 200;
            this.TNoeSenf.Name = "TNoeSenf";
            this.TNoeSenf.NoeEjbariAll = fensaro.NoeEjbariAll.Write;
            this.TNoeSenf.Size = new System.Drawing.Size(167, 20);
            this.TNoeSenf.TabIndex = 3;
            this.TNoeSenf.TypeAll = fensaro.TypeAll.General;
            this.TNoeSenf.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNoeSenf.WatermarkText = "انتخاب با F1";
            this.TNoeSenf.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TNoeSenf_KeyDown);
            this.TNoeSenf.Leave += new System.EventHandler(this.TNoeSenf_Leave);
            this.TNoeSenf.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TNoeSenf_KeyUp);
            // 
            // groupBox4
            // 
            this.groupBox4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.groupBox4.BackColor = System.Drawing.Color.Transparent;
            this.groupBox4.Controls.Add(this.TCodeMelli);
            this.groupBox4.Controls.Add(this.labelX13);
            this.groupBox4.Controls.Add(this.labelX14);
            this.groupBox4.Controls.Add(this.labelX15);
            this.groupBox4.Controls.Add(this.TLastName);
            this.groupBox4.Controls.Add(this.TName);
            this.groupBox4.Location = new System.Drawing.Point(28, 7);
            this.groupBox4.Name = "groupBox4";
            this.groupBox4.Size = new System.Drawing.Size(780, 34);
            this.groupBox4.TabIndex = 186;
            this.groupBox4.TabStop = false;
            this.groupBox4.Text = "مشخصات مالک";
            // 
            // TCodeMelli
            // 
            this.TCodeMelli.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TCodeMelli.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TCodeMelli.Border.Class = "TextBoxBorder";
            this.TCodeMelli.Enabled = false;
            this.TCodeMelli.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TCodeMelli.Location = new System.Drawing.Point(31, 10);
            this.TCodeMelli.MaxLength = 10;
            this.TCodeMelli.Name = "TCodeMelli";
            this.TCodeMelli.NoeEjbariAll = fensaro.NoeEjbariAll.Write;
            this.TCodeMelli.Size = new System.Drawing.Size(167, 20);
            this.TCodeMelli.TabIndex = 72;
            this.TCodeMelli.TypeAll = fensaro.TypeAll.NationalCode;
            this.TCodeMelli.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX13
            // 
            this.labelX13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX13.AutoSize = true;
            this.labelX13.BackColor = System.Drawing.Color.Transparent;
            this.labelX13.Location = new System.Drawing.Point(224, 12);
            this.labelX13.Name = "labelX13";
            this.labelX13.Size = new System.Drawing.Size(37, 15);
            this.labelX13.TabIndex = 71;
            this.labelX13.Text = "کد ملی";
            // 
            // labelX14
            // 
            this.labelX14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX14.AutoSize = true;
            this.labelX14.BackColor = System.Drawing.Color.Transparent;
            this.labelX14.Location = new System.Drawing.Point(691, 13);
            this.labelX14.Name = "labelX14";
            this.labelX14.Size = new System.Drawing.Size(59, 15);
            this.labelX14.TabIndex = 69;
            this.labelX14.Text = "نام خانوادگی";
            // 
            // labelX15
            // 
            this.labelX15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX15.AutoSize = true;
            this.labelX15.BackColor = System.Drawing.Color.Transparent;
            this.labelX15.Location = new System.Drawing.Point(471, 12);
            this.labelX15.Name = "labelX15";
            this.labelX15.Size = new System.Drawing.Size(15, 15);
            this.labelX15.TabIndex = 67;
            this.labelX15.Text = "نام";
            // 
            // TLastName
            // 
            this.TLastName.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TLastName.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TLastName.Border.Class = "TextBoxBorder";
            this.TLastName.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TLastName.Location = new System.Drawing.Point(518, 10);
            this.TLastName.MaxLength = 150;
            this.TLastName.Name = "TLastName";
            this.TLastName.NoeEjbariAll = fensaro.NoeEjbariAll.Write;
            this.TLastName.Size = new System.Drawing.Size(167, 20);
            this.TLastName.TabIndex = 2;
            this.TLastName.TypeAll = fensaro.TypeAll.General;
            this.TLastName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TLastName.WatermarkText = "انتخاب با F1";
            this.TLastName.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TLastName_KeyDown);
            this.TLastName.Leave += new System.EventHandler(this.TLastName_Leave);
            this.TLastName.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TLastName_KeyUp);
            // 
            // TName
            // 
            this.TName.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TName.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TName.Border.Class = "TextBoxBorder";
            this.TName.Enabled = false;
            this.TName.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TName.Location = new System.Drawing.Point(290, 10);
            this.TName.MaxLength = 150;
            this.TName.Name = "TName";
            this.TName.NoeEjbariAll = fensaro.NoeEjbariAll.Write;
            this.TName.Size = new System.Drawing.Size(167, 20);
            this.TName.TabIndex = 70;
            this.TName.TypeAll = fensaro.TypeAll.General;
            this.TName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX16
            // 
            this.labelX16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX16.AutoSize = true;
            this.labelX16.BackColor = System.Drawing.Color.Transparent;
            this.labelX16.Location = new System.Drawing.Point(973, 15);
            this.labelX16.Name = "labelX16";
            this.labelX16.Size = new System.Drawing.Size(13, 15);
            this.labelX16.TabIndex = 183;
            this.labelX16.Text = "کد";
            // 
            // ChGheyrefaal
            // 
            this.ChGheyrefaal.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChGheyrefaal.AutoSize = true;
            this.ChGheyrefaal.BackColor = System.Drawing.Color.Transparent;
            this.ChGheyrefaal.Location = new System.Drawing.Point(895, 63);
            this.ChGheyrefaal.Name = "ChGheyrefaal";
            this.ChGheyrefaal.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.ChGheyrefaal.Size = new System.Drawing.Size(59, 15);
            this.ChGheyrefaal.TabIndex = 9999999;
            this.ChGheyrefaal.Text = "غیر فعال";
            // 
            // TId
            // 
            this.TId.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TId.Border.Class = "TextBoxBorder";
            this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TId.Location = new System.Drawing.Point(830, 14);
            this.TId.MaxLength = 9;
            this.TId.Name = "TId";
            this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.Read;
            this.TId.ShortcutsEnabled = false;
            this.TId.Size = new System.Drawing.Size(137, 20);
            this.TId.TabIndex = 1;
            this.TId.TypeAll = fensaro.TypeAll.NationalCode;
            this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId.TextChanged += new System.EventHandler(this.TId_TextChanged);
            // 
            // tabItem1
            // 
            this.tabItem1.AttachedControl = this.tabControlPanel1;
            this.tabItem1.Name = "tabItem1";
            this.tabItem1.Text = "مشخصات ";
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
            this.PrintToolStripButton,
            this.ExportExcelButton,
            this.toolStripButton1,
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
            this.BindingNavigator1.Size = new System.Drawing.Size(1014, 25);
            this.BindingNavigator1.TabIndex = 7;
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
            // PrintToolStripButton
            // 
            this.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.PrintToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("PrintToolStripButton.Image")));
            this.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.PrintToolStripButton.Name = "PrintToolStripButton";
            this.PrintToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.PrintToolStripButton.Text = "&چاپ - F6";
            this.PrintToolStripButton.Visible = false;
            // 
            // ExportExcelButton
            // 
            this.ExportExcelButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.ExportExcelButton.Image = global::Bravara.Properties.Resources.Export_Excel32;
            this.ExportExcelButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ExportExcelButton.Name = "ExportExcelButton";
            this.ExportExcelButton.Size = new System.Drawing.Size(23, 22);
            this.ExportExcelButton.Text = "ارسال به ایکسل";
            this.ExportExcelButton.Click += new System.EventHandler(this.ExportExcelButton_Click);
            // 
            // toolStripButton1
            // 
            this.toolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolStripButton1.Image = global::Bravara.Properties.Resources.ToolStripButton103;
            this.toolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButton1.Name = "toolStripButton1";
            this.toolStripButton1.Size = new System.Drawing.Size(23, 22);
            this.toolStripButton1.Text = "پیوست مدارک";
            this.toolStripButton1.Click += new System.EventHandler(this.toolStripButton1_Click);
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
            // Frm_ER_Parvane
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1014, 621);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.KeyPreview = true;
            this.Name = "Frm_ER_Parvane";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "پروانه کسب";
            this.Shown += new System.EventHandler(this.Form_ER_Parvane_Shown);
            this.VisibleChanged += new System.EventHandler(this.Frm_ER_Parvane_VisibleChanged);
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Form_ER_Parvane_FormClosing);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Form_ER_Parvane_KeyDown);
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl1)).EndInit();
            this.tabControl1.ResumeLayout(false);
            this.tabControlPanel1.ResumeLayout(false);
            this.tabControlPanel1.PerformLayout();
            this.groupBox3.ResumeLayout(false);
            this.groupBox3.PerformLayout();
            this.groupBox4.ResumeLayout(false);
            this.groupBox4.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            this.ResumeLayout(false);

        }
              
        /// <summary>
        /// Designer container that owns the non-control components; Dispose releases it.
        /// </summary>
        private System.ComponentModel.IContainer components = null;
        /// <summary>
        /// Tells dgshow where to put the current grid row: 1 after an insert (last row), 0
        /// otherwise.
        /// </summary>
        public int dgcount = 0;
        /// <summary>
        /// Snapshot of the record last loaded by TId_TextChanged; the update branch of Save
        /// compares the edited fields with its last row to build the change log.
        /// </summary>
        System.Data.DataTable dtr = new System.Data.DataTable();
       
        /// <summary>
        /// Field summary built by Sharh_Save_Delete for the audit log; it is cleared again after
        /// each log call.
        /// </summary>
        public string Sharh_save_delete = "";
        #region Function
        public Frm_ER_Parvane()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Logs that the form was viewed, passing a Shamsi date and an unpadded H:M:S time (9:05:03
        /// becomes "9:5:3"), then resets to new-record mode with no preselected grid row.
        /// </summary>
        private void Form_ER_Parvane_Shown(object sender, System.EventArgs e)
        {
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", this.Text.Trim(), "", "");
            dgcount = 0;
            Reset();
        }
        /// <summary>
        /// Puts the form in new-record mode. Order matters: the fields are cleared through TId,
        /// then the buttons are set, then dgshow reloads the grid.
        /// </summary>
        public void Reset()
        {
            TDeh.Text = ClsFunction.Name_dy;
            try
            {
                // Wrapped in try because the grid may have no root table yet when it has no data
                // source.
                Dg.RootTable.FilterCondition = null;
            }
            catch { }
            // Assigning " " and then "" makes TextChanged fire even if TId was already empty; with
            // " " the lookup finds no row, so every field, Tag and enable state is cleared.
            TId.Text = " "; TId.Text = "";
            // Empty Tags mark owner and trade type as unresolved; Save rejects an empty
            // TNoeSenf.Tag, and the Leave handlers only search while the Tag is empty.
            TNoeSenf.Tag = "";
            TLastName.Tag = "";
            TName.Tag = "";
            TId.Enabled = true;
            Dg.Enabled = true;
            TLastName.Focus();
            SaveButton.Enabled = true;
            DeleteButton.Enabled = false;
            EditButton.Enabled = false;
            NewButton.Enabled = true;
            dgshow();
        }
        /// <summary>
        /// Reloads every permit of the current code_dy ordered by Id. Correlated subqueries add
        /// NoeTag (trade name from Table_EP_Tarif) and NameTag, LastNameTag and CodeMelliTag (from
        /// Table_ER_Khanevar_Afrad, matched on CodeKhanevar = LastName and Id = Name).
        /// </summary>
        public void dgshow()
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            dt = ClsFunction.FunQry(false, "select *,(select Name from Table_EP_Tarif where (FormName='انواع صنف' and Id=Table_ER_Parvane.NoeSenf and code_dy='" + ClsFunction.code_dy.Trim() + "'))As NoeTag,(select Name from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Parvane.LastName and Id= Table_ER_Parvane.Name and code_dy='" + ClsFunction.code_dy.Trim() + "') )As NameTag,(select LastName from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Parvane.LastName and Id= Table_ER_Parvane.Name and code_dy='" + ClsFunction.code_dy.Trim() + "'))As LastNameTag,(select CodeMelli from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Parvane.LastName and Id= Table_ER_Parvane.Name and code_dy='" + ClsFunction.code_dy.Trim() + "'))As CodeMelliTag from Table_ER_Parvane where code_dy='" + ClsFunction.code_dy.Trim() + "' order by Id");
            try
            {
                // Detaching first makes the grid rebind to the new table; the try absorbs any
                // failure while the grid is unbound.
                Dg.DataSource = null;
            }
            catch { }
            Dg.DataSource = dt;
            // The grid is read-only; all changes go through the detail fields and the toolbar.
            Dg.RootTable.AllowEdit = InheritableBoolean.False;
            // After an insert, rows are ordered by Id, so the last row is selected; with 10 rows,
            // Row becomes 9.
            if (dgcount == 1)
            {
                try
                {
                    Dg.Row = Dg.RowCount - 1;
                }
                catch
                {
                }
            }
            if (dgcount == 0)
            {
                try
                {
                    Dg.Row = -3;
                }
                catch
                {
                }
            }
            try
            {
                // Clears every filter-row cell and the filter condition so a reload never stays
                // hidden behind an earlier filter; the try swallows errors when columns and filter
                // cells do not match.
                for (int i = 0; i < Dg.RootTable.Columns.Count; i++) Dg.FilterRow.Cells[i].Value = null;
                Dg.RootTable.FilterCondition = null;
            }
            catch
            {

            }

        }
        /// <summary>
        /// Validates, asks for confirmation, then inserts when TId is enabled or updates when it is
        /// disabled. The insert branch ends with Reset, which enables TId again, so the update
        /// check that follows is false and only one branch ever runs.
        /// </summary>
        public void Save()
        {
            System.Data.DataTable dts = new System.Data.DataTable();
            // If a row already has Id 999999999, the largest value TId's 9-character limit allows,
            // and no Id was typed, the insert is refused with an error.
            dts = ClsFunction.FunQry(false, "select Id from Table_ER_Parvane where  Id ='999999999' and code_dy='" + ClsFunction.code_dy + "' ");
            if (dts.Rows.Count > 0 && string.IsNullOrEmpty(TId.Text.Trim()))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            // Required fields: last name, first name, national code, trade-type text and a
            // resolved trade-type Tag; if any is empty, nothing is saved.
            if ((string.IsNullOrEmpty(TLastName.Text.Trim()) || TNoeSenf.Tag.ToString()=="" || string.IsNullOrEmpty(TName.Text.Trim()) || string.IsNullOrEmpty(TCodeMelli.Text.Trim())) || (string.IsNullOrEmpty(TNoeSenf.Text.Trim())))
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا موارد اجباری را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            System.Windows.Forms.DialogResult r;
            r = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign);
            // Declining returns focus to TName and leaves the entered data untouched.
            if (r != System.Windows.Forms.DialogResult.Yes) { TName.Focus(); return; }
            if (TId.Enabled == true)
            {
                // The new row's Id comes from ClsFunction.MaxId with the typed Id, and Flag is
                // stored as '0'. Name and LastName receive the member Id and CodeKhanevar from the
                // Tags, not the displayed names.
                ClsFunction.FunQry(false, "insert into Table_ER_Parvane(Id,code_dy,Sharh,NoeSenf,Flag,GheyreFaal,ShomareParvane,Date,Name,LastName) values ('" + ClsFunction.MaxId("Table_ER_Parvane", TId.Text.Trim(), "") + "','" + ClsFunction.code_dy.Trim() + "',N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "','" + TNoeSenf.Tag.ToString() + "','0','" + ChGheyrefaal.Checked + "',N'" + ClsFunction.toPersianSQL(TShomareParvane.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TDate.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "',N'" + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "')");
                // The summary must be built here, while the fields still hold the saved values;
                // Reset below clears them.
                Sharh_Save_Delete();
                // The logged code is one less than what MaxId returns after the insert; if MaxId
                // now returns 15, the log shows "کد:14".
                ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), "کد:" + (Convert.ToInt32(ClsFunction.MaxId("Table_ER_Parvane", TId.Text.Trim(), "")) - 1) + "," + Sharh_save_delete, "");
                Sharh_save_delete = "";
                dgcount = 1;
                Reset();
            }
            if (TId.Enabled != true)
            {
                // Updates the row in place and sets Flag back to '0', which releases the lock that
                // Edit set.
                ClsFunction.FunQry(false, "update Table_ER_Parvane set Sharh=N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "',NoeSenf='" + SqlText(TNoeSenf.Tag.ToString()) + "',Flag='0',GheyreFaal='" + ChGheyrefaal.Checked + "',ShomareParvane=N'" + ClsFunction.toPersianSQL(TShomareParvane.Text.Trim()) + "',Date=N'" + SqlText(TDate.Text.Trim()) + "',Name='" + SqlText(TName.Tag.ToString()) + "',LastName='" + SqlText(TLastName.Tag.ToString()) + "' where Id = '" + SqlText(TId.Text.Trim()) + "' and  code_dy='" + ClsFunction.code_dy + "' ");
                string s = "";
                try
                {
                    // Each field that differs from the dtr snapshot adds a "label:value," entry to
                    // s; for Name, LastName and NoeSenf the ids in the Tags are compared but the
                    // displayed text is logged. The try skips the whole diff if dtr has no rows.
                    if (TCodeMelli.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["CodeMelliTag"].ToString()) { s = "کد ملی:" + TCodeMelli.Text.Trim() + ","; }
                    if (TName.Tag.ToString() != dtr.Rows[dtr.Rows.Count - 1]["Name"].ToString()) { s = s + "نام:" + TName.Text.Trim() + ","; }
                    if (TLastName.Tag.ToString() != dtr.Rows[dtr.Rows.Count - 1]["LastName"].ToString()) { s = s + "نام خانوادگی:" + TLastName.Text.Trim() + ","; }
                    if (TShomareParvane.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["ShomareParvane"].ToString()) { s = s + "شماره پروانه:" + TShomareParvane.Text.Trim() + ","; }
                    if (TSharh.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Sharh"].ToString()) { s = s + "شرح:" + TSharh.Text.Trim() + ","; }
                    if (TDate.Text.Trim() != dtr.Rows[dtr.Rows.Count - 1]["Date"].ToString()) { s = s + "تاریخ :" + TDate.Text.Trim() + ","; }
                    if (TNoeSenf.Tag.ToString() != dtr.Rows[dtr.Rows.Count - 1]["NoeSenf"].ToString()) { s = s + "نوع صنف :" + TNoeSenf.Text.Trim() + ","; }
                    if (ChGheyrefaal.Checked != Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["GheyreFaal"])) { s = s + "غیرفعال:" + ChGheyrefaal.Checked + ","; }
                }
                catch { }
                // An update that changed nothing writes no log entry.
                if (s != "")
                {
                    ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "اصلاح", "دهیاری", this.Text.Trim(), "", "کد:" + TId.Text + s);
                }
                s = "";
                dgcount = 0;
                Reset();
            }
        }
        /// <summary>
        /// Builds the audit summary from the current field values, one "label:value," pair per
        /// non-empty field. The inactive flag is only added when it is checked, so a record that is
        /// neither named nor flagged adds nothing.
        /// </summary>
        public void Sharh_Save_Delete()
        {
            Sharh_save_delete = "";
            if (TLastName.Text.Trim() != "") Sharh_save_delete = "نام خانوادگی:" + TLastName.Text.Trim() + ",";
            if (TName.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "نام:" + TName.Text.Trim() + ",";
            if (TCodeMelli.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "کد ملی:" + TCodeMelli.Text.Trim() + ",";
            if (TNoeSenf.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + " نوع صنف :" + TNoeSenf.Text.Trim() + ",";
            if (TSharh.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "شرح:" + TSharh.Text.Trim() + ",";
            if (TShomareParvane.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + " شماره پروانه:" + TShomareParvane.Text.Trim() + ",";
            if (TDate.Text.Trim() != "") Sharh_save_delete = Sharh_save_delete + "تاریخ:" + TDate.Text.Trim() + ",";
            if (ChGheyrefaal.Checked) Sharh_save_delete = Sharh_save_delete + "غیر فعال:" + ChGheyrefaal.Checked + ",";
        }
        /// <summary>
        /// Enters edit mode for the record shown in TId, unless another session already holds it
        /// with Flag='1'.
        /// </summary>
        public void Edit()
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            dt = ClsFunction.FunQry(false, "select * from Table_ER_Parvane where  Id='" + SqlText(TId.Text.Trim()) + "' and Flag = '1' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد  " + TId.Text.Trim() + " توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                return;
            }
            System.Windows.Forms.DialogResult r;
            r = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد " + TId.Text.Trim() + "اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            if (r != System.Windows.Forms.DialogResult.Yes) { return; }
            // Sets the lock; it is cleared by Save's update, or by TDeh_KeyDown and ButtonX5_Click
            // when the working code_dy changes.
            ClsFunction.FunQry(false, "update Table_ER_Parvane set Flag='1' where Id='" + SqlText(TId.Text.Trim()) + "' and  code_dy='" + ClsFunction.code_dy + "'");
            // Disabling TId is what makes Save update instead of insert and what makes FormClosing
            // refuse to close. The grid is disabled so selecting another row cannot replace TId
            // mid-edit.
            TId.Enabled = false;
            TNoeSenf.Enabled = true;
            TShomareParvane.Enabled = true;
            TSharh.Enabled = true;
            ChGheyrefaal.Enabled = true;
            Dg.Enabled = false;
            TDate.Enabled = true;
            TLastName.Enabled = true;
            TLastName.Focus();
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;

        }
        /// <summary>
        /// Refuses to delete when Table_AR_Mohasebe_ZirList has a row with CodeZamin='-1' and
        /// CodeAmKh equal to this Id; otherwise it asks for confirmation.
        /// </summary>
        public void Delete()
        {
            System.Data.DataTable dt = new System.Data.DataTable();
            dt = ClsFunction.FunQry(false, " select Id from Table_AR_Mohasebe_ZirList where CodeZamin='-1' and CodeAmKh='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
            if (dt.Rows.Count > 0)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " در فرم های دیگر استفاده شده است و قابل حذف نمیباشد ", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign); return;
            }
            else
            {
                System.Windows.Forms.DialogResult r;
                r = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد" + TId.Text.Trim() + "حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

                if (r != System.Windows.Forms.DialogResult.Yes) { TLastName.Focus(); return; }
            }
            // Deletes the permit row, then its attachments in Table_P_zamayem, which are matched
            // by this form's title and CodeRadif = Id.
            ClsFunction.FunQry(false, "delete from Table_ER_Parvane  where Id='" + SqlText(TId.Text.Trim()) + "' and  code_dy='" + ClsFunction.code_dy + "'");
            ClsFunction.FunQry(false, "delete from Table_P_zamayem where code_dy='" + ClsFunction.code_dy + "' and FrmName=N'" + ClsFunction.toPersianSQL(this.Text.Trim()) + "' and CodeRadif='" + SqlText(TId.Text.Trim()) + "'");
            // Built after the deletes but before Reset, because the fields still show the deleted
            // record.
            Sharh_Save_Delete();
            ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), "کد:" + TId.Text.Trim() + "," + Sharh_save_delete, "");
            Sharh_save_delete = "";
            dgcount = 0;
            Reset();

        }
        /// <summary>
        /// Doubles single quotes so the value can sit inside a quoted SQL literal: O'Neil becomes
        /// O''Neil; null becomes "".
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? "" : value.Replace("'", "''");
        }
        #endregion
        #region Event's

        /// <summary>
        /// Three outcomes: new mode with typed data asks before leaving; edit mode (TId disabled)
        /// always refuses with a message; otherwise the form clears filters, resets and hides, with
        /// the close itself cancelled.
        /// </summary>
        private void Form_ER_Parvane_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
        {
            if ((TId.Enabled == true) && (SaveButton.Enabled == true))
            {
                // Any non-empty detail field counts as unsaved input; TId alone does not.
                if ((TCodeMelli.Text.Trim() != "") || (TName.Text.Trim() != "") || (TLastName.Text.Trim() != "") || (TNoeSenf.Text.Trim() != "") || (TSharh.Text.Trim() != "") || (TShomareParvane.Text.Trim() != "") || (TDate.Text.Trim() != ""))
                {
                    System.Windows.Forms.DialogResult r;
                    r = FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (r != System.Windows.Forms.DialogResult.Yes) { e.Cancel = true; return; }
                }
            }
            // A record under edit still holds Flag='1', so leaving is blocked until it is saved.
            if (TId.Enabled == false)
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                e.Cancel = true;
            }
            else
            {
                try
                {
                    for (int i = 0; i < Dg.RootTable.Columns.Count; i++) Dg.FilterRow.Cells[i].Value = null;
                    Dg.RootTable.FilterCondition = null;
                }
                catch
                {

                }
                dgcount = 0;
                Reset();
                // The close is always cancelled here, and Hide keeps the instance for the next
                // time it is shown.
                e.Cancel = true;
                this.Hide();
            }
        }

        /// <summary>
        /// Keyboard shortcuts mirror the toolbar and honour each button's Enabled state, so a
        /// shortcut can do nothing its button could not do.
        /// </summary>
        private void Form_ER_Parvane_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Up)
            {
                if (TNoeSenf.Focused == true)
                {
                    e.Handled = true;
                    TLastName.Focus();
                    return;
                }
            }
            if ((e.KeyCode == Keys.Down) || (e.KeyCode == Keys.Return))
            {
                if (TId.Focused)
                {
                    e.Handled = true;
                    TLastName.Focus();
                    return;
                }
            }
            // Close goes through FormClosing; only if that handler hid the form are its tab page
            // and Articles entries, matched by form title, removed from the main window.
            if (e.KeyCode == Keys.Escape)
            {
                Close();
                try
                {
                    if (this.Visible == false)
                    {
                        Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[this.Text.Trim()]);
                        Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == this.Text.Trim());
                    }
                }
                catch { }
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
                if (SaveButton.Enabled == true)
                {
                    // Moving focus to the toolbar first makes the active text box raise Leave, so
                    // its lookup resolves Tags before Save reads them.
                    this.ActiveControl = BindingNavigator1;
                    SaveButton.Select();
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
        /// Resolves the typed last name against Table_ER_Khanevar_Afrad with a LIKE '%text%' match
        /// in the current code_dy.
        /// </summary>
        private void TLastName_Leave(object sender, System.EventArgs e)
        {
            if (TLastName.Text.Trim() != "")
            {
                System.Data.DataTable dt = new System.Data.DataTable();
                dt = ClsFunction.FunQry(false, " select CodeMelli,Name,Id,LastName,CodeKhanevar from Table_ER_Khanevar_Afrad where LastName like N'%" + ClsFunction.toPersianSQL(TLastName.Text.Trim()) + "%' and code_dy='" + ClsFunction.code_dy.Trim() + "'");
                // A single match fills the national code and name, and stores CodeKhanevar in
                // TLastName.Tag and the member Id in TName.Tag.
                if (dt.Rows.Count == 1)
                {
                    TCodeMelli.Text = dt.Rows[dt.Rows.Count - 1]["CodeMelli"].ToString();
                    TName.Text = dt.Rows[dt.Rows.Count - 1]["Name"].ToString();
                    TLastName.Tag = dt.Rows[dt.Rows.Count - 1]["CodeKhanevar"].ToString();
                    TLastName.Text = dt.Rows[dt.Rows.Count - 1]["LastName"].ToString();
                    TName.Tag = dt.Rows[dt.Rows.Count - 1]["Id"].ToString();

                }
                // With several matches the picker dialog opens, but only if name or national code
                // is still empty, so an already resolved owner is not asked for again.
                if (dt.Rows.Count > 1)
                {
                    if (string.IsNullOrEmpty(TCodeMelli.Text.Trim()) || string.IsNullOrEmpty(TName.Text.Trim()))
                    {
                        Classfrm.SForm_ER_Khanevar_F1.Dgtype = 12; Classfrm.SForm_ER_Khanevar_F1.ShowDialog(); TLastName.Focus(); return;
                    }
                }
                // No match shows an error and clears the last name so the user types it again.
                if (dt.Rows.Count < 1)
                {
                    if (TLastName.Text.Trim() != "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نام خانوادگی را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        TLastName.Text = ""; TLastName.Focus(); return;
                    }
                }
            }
        }
        private void TLastName_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                Classfrm.SForm_ER_Khanevar_F1.Dgtype = 11; Classfrm.SForm_ER_Khanevar_F1.ShowDialog(); return;
            }
        }
        /// <summary>
        /// Looks up the trade type only when there is text and no resolved Tag; only active types
        /// (Gheyrefaal='0') of the current code_dy that contain the typed text match.
        /// </summary>
        private void TNoeSenf_Leave(object sender, System.EventArgs e)
        {
            if (TNoeSenf.Text.Trim() != "" && (TNoeSenf.Tag.ToString().Trim() == ""))
            {
                System.Data.DataTable dt = new System.Data.DataTable();
                dt = ClsFunction.FunQry(false, " select Name,Id from Table_EP_Tarif where FormName =N'انواع صنف' and Gheyrefaal='0' and code_dy='" + ClsFunction.code_dy + "' and Name like N'%" + ClsFunction.toPersianSQL(TNoeSenf.Text.Trim()) + "%' ");
                if (dt.Rows.Count == 1)
                {
                    TNoeSenf.Text = dt.Rows[0]["Name"].ToString();
                    TNoeSenf.Tag = dt.Rows[0]["Id"].ToString();

                }
                // Several matches open the shared picker; focus returns to TNoeSenf afterwards.
                if (dt.Rows.Count > 1)
                {
                    Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "              انتخاب انواع صنف";
                    Classfrm.SForm_EP_F1.Text = "انتخاب انواع صنف";
                    Classfrm.SForm_EP_F1.formtype = 18; Classfrm.SForm_EP_F1.ShowDialog(); TNoeSenf.Focus();
                }
                if (dt.Rows.Count < 1)
                {
                    if (TNoeSenf.Text.Trim() != "")
                    {
                        FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا نوع صنف را صحیح وارد نمائید", "خطا", "تائید", "خیر", "انصراف", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign); TNoeSenf.Focus(); return;
                    }
                }
                if (TNoeSenf.Text.Trim() == "") { TNoeSenf.Tag = ""; }
            }
        }
        private void TNoeSenf_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {

                Classfrm.SForm_EP_F1.OfficeFormAdorner1.DocumentName = "               انتخاب انواع صنف";
                Classfrm.SForm_EP_F1.Text = "انتخاب انواع صنف";
                Classfrm.SForm_EP_F1.formtype = 17; Classfrm.SForm_EP_F1.ShowDialog();
            }

        }
        /// <summary>
        /// Enter or Down in the description moves focus to the toolbar, the end of the input
        /// sequence.
        /// </summary>
        private void TSharh_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if ((e.KeyCode == Keys.Return) || (e.KeyCode == Keys.Down))
            {
                this.ActiveControl = BindingNavigator1;
            }
        }
        /// <summary>
        /// Focus goes to the toolbar before Save so pending Leave lookups run first, the same as
        /// the F4 path.
        /// </summary>
        private void SaveButton_Click(object sender, System.EventArgs e)
        {
            this.ActiveControl = BindingNavigator1;
            SaveButton.Select();
            Save();
        }

        private void EditButton_Click(object sender, System.EventArgs e)
        {

            Edit();
        }

        private void DeleteButton_Click(object sender, System.EventArgs e)
        {
            Delete();
        }

        private void NewButton_Click(object sender, System.EventArgs e)
        {
            dgcount = 0;
            Reset();
        }
        /// <summary>
        /// Loads the record whose Id is typed or picked from the grid; "0" is cleared at once,
        /// which fires this handler again with an empty text.
        /// </summary>
        private void TId_TextChanged(object sender, System.EventArgs e)
        {
            if (TId.Text.Trim() == "0")
            {
                TId.Text = "";
                return;
            }

            // Same projection as dgshow, limited to one Id; the result is kept in dtr as the
            // before-image for Save's change log.
            dtr = ClsFunction.FunQry(false, "select *,(select Name from Table_EP_Tarif where (FormName='انواع صنف' and Id=Table_ER_Parvane.NoeSenf and code_dy='" + ClsFunction.code_dy.Trim() + "'))As NoeTag,(select Name from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Parvane.LastName and Id= Table_ER_Parvane.Name and code_dy='" + ClsFunction.code_dy.Trim() + "') )As NameTag,(select LastName from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Parvane.LastName and Id= Table_ER_Parvane.Name and code_dy='" + ClsFunction.code_dy.Trim() + "'))As LastNameTag,(select CodeMelli from Table_ER_Khanevar_Afrad where (CodeKhanevar=Table_ER_Parvane.LastName and Id= Table_ER_Parvane.Name and code_dy='" + ClsFunction.code_dy.Trim() + "'))As CodeMelliTag from Table_ER_Parvane where   Id='" + SqlText(TId.Text.Trim()) + "' and code_dy='" + ClsFunction.code_dy + "'");
            // A found record is shown read-only: its inputs and Save are disabled and Edit is
            // enabled, while TId stays enabled so another Id can still be entered.
            if (dtr.Rows.Count > 0)
            {
                TCodeMelli.Text = dtr.Rows[dtr.Rows.Count - 1]["CodeMelliTag"].ToString();
                TName.Text = dtr.Rows[dtr.Rows.Count - 1]["NameTag"].ToString();
                TName.Tag = dtr.Rows[dtr.Rows.Count - 1]["Name"].ToString();
                TLastName.Text = dtr.Rows[dtr.Rows.Count - 1]["LastNameTag"].ToString();
                TLastName.Tag = dtr.Rows[dtr.Rows.Count - 1]["LastName"].ToString();
                TShomareParvane.Text = dtr.Rows[dtr.Rows.Count - 1]["ShomareParvane"].ToString();
                TSharh.Text = dtr.Rows[dtr.Rows.Count - 1]["Sharh"].ToString();
                TDate.Text = dtr.Rows[dtr.Rows.Count - 1]["Date"].ToString();
                TNoeSenf.Text = dtr.Rows[dtr.Rows.Count - 1]["NoeTag"].ToString();
                TNoeSenf.Tag = dtr.Rows[dtr.Rows.Count - 1]["NoeSenf"].ToString();
                ChGheyrefaal.Checked = Convert.ToBoolean(dtr.Rows[dtr.Rows.Count - 1]["GheyreFaal"]);
                TId.Enabled = true;
                TLastName.Enabled = false;
                TSharh.Enabled = false;
                TShomareParvane.Enabled = false;
                ChGheyrefaal.Enabled = false;
                TDate.Enabled = false;
                TNoeSenf.Enabled = false;
                SaveButton.Enabled = false;
                EditButton.Enabled = true;
            }
            else
            {
                // No match clears every field and Tag and enables the inputs, which is the
                // new-record state Reset relies on.
                TCodeMelli.Text = "";
                TName.Text = "";
                TName.Tag = "";
                TLastName.Text = "";
                TLastName.Tag = "";
                TShomareParvane.Text = "";
                TSharh.Text = "";
                TDate.Text = "";
                TNoeSenf.Text = "";
                TNoeSenf.Tag = "";
                ChGheyrefaal.Checked = false;
                TId.Enabled = true;
                TLastName.Enabled = true;
                TSharh.Enabled = true;
                TShomareParvane.Enabled = true;
                ChGheyrefaal.Enabled = true;
                TDate.Enabled = true;
                TNoeSenf.Enabled = true;
                SaveButton.Enabled = true;
                EditButton.Enabled = false;
            }
        }
        #endregion

        /// <summary>
        /// Clicking or key navigation in the grid copies the current row's first cell into TId, and
        /// TId_TextChanged loads that record; clicks outside a data row land in the empty catch.
        /// </summary>
        private void Dg_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }
        private void Dg_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            try
            {
                TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
            }
            catch { }
        }

        /// <summary>
        /// Any key other than navigation, F12 or F2 marks the trade type as unresolved, so
        /// TNoeSenf_Leave searches again and Save blocks until it is resolved.
        /// </summary>
        private void TNoeSenf_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return && e.KeyCode != Keys.Down && e.KeyCode != Keys.Up && e.KeyCode != Keys.Right && e.KeyCode != Keys.Left && e.KeyCode != Keys.F12 && e.KeyCode != Keys.F2) TNoeSenf.Tag = "";
        }

        /// <summary>
        /// Editing the last name invalidates the resolved owner, so the name, national code and
        /// both Tags are cleared for the Leave lookup to refill.
        /// </summary>
        private void TLastName_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode != Keys.Return && e.KeyCode != Keys.Down && e.KeyCode != Keys.Up && e.KeyCode != Keys.Right && e.KeyCode != Keys.Left && e.KeyCode != Keys.F12 && e.KeyCode != Keys.F2)
            {
                TName.Text = "";
                TName.Tag = "";
                TCodeMelli.Text = "";
                TLastName.Tag = "";
            }
        }
    
        /// <summary>
        /// Writes the grid's data through ClsFunction.GetDataSetFromJanusGridEx into an .xlsx file
        /// at the chosen path; if writing fails the method returns silently.
        /// </summary>
        private void ExportExcelButton_Click(object sender, System.EventArgs e)
        {
            string FileName = string.Empty;

            SaveFileDialog saveFileDialog1 = new SaveFileDialog();
            saveFileDialog1.Filter = "Excel files |*.xlsx";
            saveFileDialog1.FilterIndex = 2;
            saveFileDialog1.RestoreDirectory = true;
            saveFileDialog1.FileName = this.Text;


            if (saveFileDialog1.ShowDialog() == DialogResult.OK)
            {
                FileName = saveFileDialog1.FileName;

                try
                {
                    CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), FileName);
                   
                }
                catch (System.Exception)
                {

                    return;
                }
                try
                {
                    System.Data.DataTable dt2 = new System.Data.DataTable();
                    // The file is opened afterwards only when Table_TanZimat_deh has a row with
                    // ShowExcel='1'; errors while opening it are ignored.
                    dt2 = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
                    if (dt2.Rows.Count > 0)
                    {
                        System.Diagnostics.Process.Start(FileName);
                    }
                }
                catch
                {

                }
            }
        }

        private void Frm_ER_Parvane_VisibleChanged(object sender, System.EventArgs e)
        {
            TLastName.Focus();

        }

        /// <summary>
        /// Opens the shared attachments dialog after setting the static Miritor.set_data fields for
        /// this form and Id.
        /// </summary>
        private void toolStripButton1_Click(object sender, System.EventArgs e)
        {

            Miritor.set_data.code_dy = ClsFunction.code_dy.Trim();
            Miritor.set_data.FrmName = this.Text.Trim();
            // Without an Id the dialog gets HasId false and OnlyShow false.
            if (TId.Text.Trim() == "")
            {
                Miritor.set_data.CodeRadif = "";
                Miritor.set_data.HasId = false;
                Miritor.set_data.OnlyShow = false;
            }
            else
            {
                Miritor.set_data.CodeRadif = TId.Text.Trim();
                Miritor.set_data.HasId = true;
                // A viewed record (Edit button enabled) opens the dialog show-only; HasRecordInDb
                // is true only while TId is disabled, which is edit mode.
                if (EditButton.Enabled)
                {
                    Miritor.set_data.OnlyShow = true;
                }
                else
                {
                    Miritor.set_data.OnlyShow = false;
                }
                if (TId.Enabled)
                {
                    Miritor.set_data.HasRecordInDb = false;
                }
                else
                {
                    Miritor.set_data.HasRecordInDb = true;
                }
            }
            Miritor.set_data.sharh = "";
            Miritor.set_data.SFormZamayem.ShowDialog();
        }
        /// <summary>
        /// Inserts the current fields as a new row so attachments can refer to a real Id, then
        /// switches the form into edit mode on that row.
        /// </summary>
        public void CreateCodeForZamayem()
        {

            idafradForZamayem = ClsFunction.MaxId("Table_ER_Parvane", TId.Text.Trim(), "");


            ClsFunction.FunQry(false, " insert into Table_ER_Parvane(Id,code_dy,Sharh,NoeSenf,Flag,GheyreFaal,ShomareParvane,Date,Name,LastName) values ('" + idafradForZamayem + "','" + ClsFunction.code_dy.Trim() + "',N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "','" + TNoeSenf.Tag.ToString() + "','0','" + ChGheyrefaal.Checked + "',N'" + ClsFunction.toPersianSQL(TShomareParvane.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TDate.Text.Trim()) + "',N'" + ClsFunction.toPersianSQL(TName.Tag.ToString()) + "',N'" + ClsFunction.toPersianSQL(TLastName.Tag.ToString()) + "')");

            // This assignment fires TId_TextChanged, which disables the inputs and Save; the lines
            // after it must stay after it, because they turn edit mode back on.
            TId.Text = idafradForZamayem;
            TId.Enabled = false;
            TNoeSenf.Enabled = true;
            TShomareParvane.Enabled = true;
            TSharh.Enabled = true;
            ChGheyrefaal.Enabled = true;
            Dg.Enabled = false;
            TDate.Enabled = true;
            TLastName.Enabled = true;
            TLastName.Focus();
            SaveButton.Enabled = true;
            DeleteButton.Enabled = true;
            NewButton.Enabled = false;
            EditButton.Enabled = false;
            Miritor.set_data.CodeRadif = TId.Text.Trim();
            Miritor.set_data.HasId = true;
            Miritor.set_data.HasRecordInDb = true;
        }

        /// <summary>
        /// F1 and ButtonX5 both release this form's edit lock when a record is being edited, call
        /// calriro.set_data.Lode with NoeMali 3 and NoeBarname "Dehyari", and then Reset. Reset
        /// re-reads ClsFunction.Name_dy and reloads the grid for ClsFunction.code_dy.
        /// </summary>
        private void TDeh_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F1)
            {
                if (TId.Enabled == false) ClsFunction.FunQry(false, "update Table_ER_Parvane set Flag='0' where Id='" + SqlText(TId.Text.Trim()) + "' and  code_dy='" + ClsFunction.code_dy + "'");
                calriro.set_narmafzar.NoeMali = 3;
                calriro.set_data.NoeBarname = "Dehyari";
                calriro.set_data.Lode();
                Reset();
            }
        }

        /// <summary>
        /// Same sequence as F1 in TDeh_KeyDown; the lock is released first so the row is not left
        /// flagged.
        /// </summary>
        private void ButtonX5_Click(object sender, System.EventArgs e)
        {
            if (TId.Enabled == false) ClsFunction.FunQry(false, "update Table_ER_Parvane set Flag='0' where Id='" + SqlText(TId.Text.Trim()) + "' and  code_dy='" + ClsFunction.code_dy + "'");
            calriro.set_narmafzar.NoeMali = 3;
            calriro.set_data.NoeBarname = "Dehyari";
            calriro.set_data.Lode();
            Reset();
        }
    }
}
