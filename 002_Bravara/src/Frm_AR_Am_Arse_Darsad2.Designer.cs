namespace Bravara {
	using System;
	using System.Collections.Generic;
	using System.Data;
	using System.Data.SqlClient;
	using System.Diagnostics;
	using System.Drawing;
	using System.Linq;
	using System.Windows.Forms;
	using System.Text;
	using fensaro;
	using DevComponents;
	using DevComponents.DotNetBar;
	using Janus.Windows.GridEX.EditControls;
	using Janus.Windows.GridEX;
	using System.Text.RegularExpressions;
	using DevComponents.Editors;
	using Bravara;

    public class Frm_AR_Am_Arse_Darsad2 : System.Windows.Forms.Form
	{
		internal PanelEx PanelEx1;
		internal System.Windows.Forms.BindingNavigator BindingNavigator1;
		internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
		internal System.Windows.Forms.ToolStripButton SaveButton;
		internal System.Windows.Forms.ToolStripButton DeleteButton;
		internal System.Windows.Forms.ToolStripButton NewButton;
		internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
		internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
		internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
		internal System.Windows.Forms.ToolStripButton PrintToolStripButton;
		internal System.Windows.Forms.ToolStripButton EditButton;
		private TabControlPanel tabControlPanel1;
		private TabItem tabItem1;
		private TabControlPanel tabControlPanel5;
		private DevComponents.DotNetBar.TabControl tabControl4;
		private TabControlPanel tabControlPanel6;
		internal fensaro.TextboxX_fensaroAll TTaMetrajh;
		internal LabelX labelX8;
		internal fensaro.TextboxX_fensaroAll TAzMetrajh;
		internal LabelX labelX7;
		internal fensaro.TextboxX_fensaroAll TSharhlist;
		internal LabelX labelX4;
		internal fensaro.TextboxX_fensaroAll TDarsad;
		internal LabelX labelX6;
		private TabItem tabItem6;
		internal Janus.Windows.GridEX.GridEX DgDaftarche;
		private TabItem tabItem5;
		internal LabelX labelX2;
		internal Janus.Windows.GridEX.GridEX Dg;
		private DevComponents.DotNetBar.TabControl tabControl2;
		private TabControlPanel tabControlPanel3;
		internal fensaro.TextboxX_fensaroAll TName;
		internal fensaro.TextboxX_fensaroAll TSharh;
		internal LabelX labelX15;
		internal LabelX labelX9;
		private TabItem tabItem3;
		internal fensaro.TextboxX_fensaroAll TId;
		internal fensaro.TextboxX_fensaroAll TIdD;
		private System.Windows.Forms.ToolStripLabel TitleLabel;
		private System.Windows.Forms.ToolStripButton ExportExcelButton;
		internal LabelX labelX1;
		public DevComponents.DotNetBar.TabControl tab1;
		internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
		internal LabelX labelX3;
		internal DevComponents.DotNetBar.Controls.ComboBoxEx Co1;
		internal ComboItem ComboItem2;
		internal LabelX labelX5;
		internal DevComponents.DotNetBar.Controls.ComboBoxEx Co2;
		internal ComboItem comboItem1;
		private TabControlPanel tabControlPanel2;
		private TabItem tabItem2;
		internal ComboItem comboItem3;
		internal ComboItem comboItem4;
		internal ComboItem comboItem6;
		internal ComboItem comboItem7;
		internal LabelX labelX12;
		internal DevComponents.DotNetBar.Controls.ComboBoxEx comboBoxEx1;
		internal ComboItem comboItem5;
		internal ComboItem comboItem8;
		internal ComboItem comboItem9;
		internal ComboItem comboItem10;
		internal ComboItem comboItem11;
		internal fensaro.TextboxX_fensaroAll textboxX_fensaroAll1;
		internal LabelX labelX10;
		internal fensaro.TextboxX_fensaroAll textboxX_fensaroAll2;
		internal LabelX labelX11;
		private ComboItem comboItem12;
		private ComboItem comboItem13;
		internal LabelX labelX13;
		internal DevComponents.DotNetBar.Controls.CheckBoxX ChSal;
		internal TextboxX_fensaroAll TZaArzMabar;
		internal LabelX labelX49;
		internal TextboxX_fensaroAll TTaArzMabar;
		internal LabelX labelX42;
		internal TextboxX_fensaroAll TAsArzMabar;
		internal LabelX labelX46;
		internal LabelX labelX14;
		internal LabelX labelX16;
		internal TextboxX_fensaroAll TZaArzMabar2;
		internal LabelX labelX17;
		internal TextboxX_fensaroAll TTaArzMabar2;
		internal LabelX labelX18;
		internal TextboxX_fensaroAll TAsArzMabar2;
		internal LabelX labelX19;
		internal ButtonX ButtonX5;
		internal TextboxX_fensaroAll TDeh;
		internal LabelX LDeh;
		private System.Windows.Forms.ToolStripButton toolStripButton1;

		protected override void Dispose(bool disposing)
		{
			if(disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Am_Arse_Darsad2));
			Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
			Janus.Windows.GridEX.GridEXLayout DgDaftarche_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
			this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
			this.ButtonX5 = new DevComponents.DotNetBar.ButtonX();
			this.TDeh = new fensaro.TextboxX_fensaroAll();
			this.LDeh = new DevComponents.DotNetBar.LabelX();
			this.ChSal = new DevComponents.DotNetBar.Controls.CheckBoxX();
			this.tab1 = new DevComponents.DotNetBar.TabControl();
			this.tabControlPanel1 = new DevComponents.DotNetBar.TabControlPanel();
			this.Dg = new Janus.Windows.GridEX.GridEX();
			this.tabControl2 = new DevComponents.DotNetBar.TabControl();
			this.tabControlPanel3 = new DevComponents.DotNetBar.TabControlPanel();
			this.labelX16 = new DevComponents.DotNetBar.LabelX();
			this.TZaArzMabar2 = new fensaro.TextboxX_fensaroAll();
			this.labelX17 = new DevComponents.DotNetBar.LabelX();
			this.TTaArzMabar2 = new fensaro.TextboxX_fensaroAll();
			this.labelX18 = new DevComponents.DotNetBar.LabelX();
			this.TAsArzMabar2 = new fensaro.TextboxX_fensaroAll();
			this.labelX19 = new DevComponents.DotNetBar.LabelX();
			this.labelX14 = new DevComponents.DotNetBar.LabelX();
			this.TZaArzMabar = new fensaro.TextboxX_fensaroAll();
			this.labelX49 = new DevComponents.DotNetBar.LabelX();
			this.TTaArzMabar = new fensaro.TextboxX_fensaroAll();
			this.labelX42 = new DevComponents.DotNetBar.LabelX();
			this.TAsArzMabar = new fensaro.TextboxX_fensaroAll();
			this.labelX46 = new DevComponents.DotNetBar.LabelX();
			this.labelX13 = new DevComponents.DotNetBar.LabelX();
			this.labelX12 = new DevComponents.DotNetBar.LabelX();
			this.comboBoxEx1 = new DevComponents.DotNetBar.Controls.ComboBoxEx();
			this.comboItem5 = new DevComponents.Editors.ComboItem();
			this.comboItem8 = new DevComponents.Editors.ComboItem();
			this.comboItem9 = new DevComponents.Editors.ComboItem();
			this.comboItem10 = new DevComponents.Editors.ComboItem();
			this.comboItem11 = new DevComponents.Editors.ComboItem();
			this.textboxX_fensaroAll1 = new fensaro.TextboxX_fensaroAll();
			this.labelX10 = new DevComponents.DotNetBar.LabelX();
			this.textboxX_fensaroAll2 = new fensaro.TextboxX_fensaroAll();
			this.labelX11 = new DevComponents.DotNetBar.LabelX();
			this.labelX3 = new DevComponents.DotNetBar.LabelX();
			this.Co1 = new DevComponents.DotNetBar.Controls.ComboBoxEx();
			this.ComboItem2 = new DevComponents.Editors.ComboItem();
			this.comboItem12 = new DevComponents.Editors.ComboItem();
			this.comboItem13 = new DevComponents.Editors.ComboItem();
			this.labelX1 = new DevComponents.DotNetBar.LabelX();
			this.TId = new fensaro.TextboxX_fensaroAll();
			this.TName = new fensaro.TextboxX_fensaroAll();
			this.TSharh = new fensaro.TextboxX_fensaroAll();
			this.labelX15 = new DevComponents.DotNetBar.LabelX();
			this.labelX9 = new DevComponents.DotNetBar.LabelX();
			this.tabItem3 = new DevComponents.DotNetBar.TabItem(this.components);
			this.tabItem1 = new DevComponents.DotNetBar.TabItem(this.components);
			this.tabControlPanel5 = new DevComponents.DotNetBar.TabControlPanel();
			this.DgDaftarche = new Janus.Windows.GridEX.GridEX();
			this.tabControl4 = new DevComponents.DotNetBar.TabControl();
			this.tabControlPanel6 = new DevComponents.DotNetBar.TabControlPanel();
			this.labelX5 = new DevComponents.DotNetBar.LabelX();
			this.Co2 = new DevComponents.DotNetBar.Controls.ComboBoxEx();
			this.comboItem1 = new DevComponents.Editors.ComboItem();
			this.comboItem3 = new DevComponents.Editors.ComboItem();
			this.comboItem4 = new DevComponents.Editors.ComboItem();
			this.comboItem6 = new DevComponents.Editors.ComboItem();
			this.comboItem7 = new DevComponents.Editors.ComboItem();
			this.TIdD = new fensaro.TextboxX_fensaroAll();
			this.labelX2 = new DevComponents.DotNetBar.LabelX();
			this.TTaMetrajh = new fensaro.TextboxX_fensaroAll();
			this.labelX8 = new DevComponents.DotNetBar.LabelX();
			this.TAzMetrajh = new fensaro.TextboxX_fensaroAll();
			this.labelX7 = new DevComponents.DotNetBar.LabelX();
			this.TSharhlist = new fensaro.TextboxX_fensaroAll();
			this.labelX4 = new DevComponents.DotNetBar.LabelX();
			this.TDarsad = new fensaro.TextboxX_fensaroAll();
			this.labelX6 = new DevComponents.DotNetBar.LabelX();
			this.tabItem6 = new DevComponents.DotNetBar.TabItem(this.components);
			this.tabControlPanel2 = new DevComponents.DotNetBar.TabControlPanel();
			this.tabItem2 = new DevComponents.DotNetBar.TabItem(this.components);
			this.tabItem5 = new DevComponents.DotNetBar.TabItem(this.components);
			this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
			this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
			this.SaveButton = new System.Windows.Forms.ToolStripButton();
			this.EditButton = new System.Windows.Forms.ToolStripButton();
			this.DeleteButton = new System.Windows.Forms.ToolStripButton();
			this.NewButton = new System.Windows.Forms.ToolStripButton();
			this.PrintToolStripButton = new System.Windows.Forms.ToolStripButton();
			this.ExportExcelButton = new System.Windows.Forms.ToolStripButton();
			this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
			this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
			this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
			this.TitleLabel = new System.Windows.Forms.ToolStripLabel();
			this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
			this.toolStripButton1 = new System.Windows.Forms.ToolStripButton();
			this.PanelEx1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.tab1)).BeginInit();
			this.tab1.SuspendLayout();
			this.tabControlPanel1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.tabControl2)).BeginInit();
			this.tabControl2.SuspendLayout();
			this.tabControlPanel3.SuspendLayout();
			this.tabControlPanel5.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.DgDaftarche)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.tabControl4)).BeginInit();
			this.tabControl4.SuspendLayout();
			this.tabControlPanel6.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
			this.BindingNavigator1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
			this.SuspendLayout();
			// 
			// PanelEx1
			// 
			this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
			this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
			this.PanelEx1.Controls.Add(this.ButtonX5);
			this.PanelEx1.Controls.Add(this.TDeh);
			this.PanelEx1.Controls.Add(this.LDeh);
			this.PanelEx1.Controls.Add(this.ChSal);
			this.PanelEx1.Controls.Add(this.tab1);
			this.PanelEx1.Controls.Add(this.BindingNavigator1);
			this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.PanelEx1.Location = new System.Drawing.Point(0, 0);
			this.PanelEx1.Name = "PanelEx1";
			this.PanelEx1.Size = new System.Drawing.Size(1028, 678);
			this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
			this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
			this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
			this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
			this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
			this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
			this.PanelEx1.Style.GradientAngle = 90;
			this.PanelEx1.TabIndex = 2;
			// 
			// ButtonX5
			// 
			this.ButtonX5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
			this.ButtonX5.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.ButtonX5.BackColor = System.Drawing.Color.Transparent;
			this.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground;
			this.ButtonX5.Image = ((System.Drawing.Image)(resources.GetObject("ButtonX5.Image")));
			this.ButtonX5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top;
			this.ButtonX5.ImeMode = System.Windows.Forms.ImeMode.NoControl;
			this.ButtonX5.Location = new System.Drawing.Point(539, 1);
			this.ButtonX5.Name = "ButtonX5";
			this.ButtonX5.Size = new System.Drawing.Size(22, 19);
			this.ButtonX5.TabIndex = 260;
			this.ButtonX5.Tooltip = "انتخاب دهیاری";
			this.ButtonX5.Click += new System.EventHandler(this.ButtonX5_Click);
			// 
			// TDeh
			// 
			this.TDeh.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.TDeh.BackColor = System.Drawing.Color.White;
			this.TDeh.Border.Class = "TextBoxBorder";
			this.TDeh.Location = new System.Drawing.Point(564, 0);
			this.TDeh.MaxLength = 200;
			this.TDeh.Name = "TDeh";
			this.TDeh.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TDeh.ReadOnly = true;
			this.TDeh.ShortcutsEnabled = false;
			this.TDeh.Size = new System.Drawing.Size(417, 20);
			this.TDeh.TabIndex = 259;
			this.TDeh.TypeAll = fensaro.TypeAll.Nothing;
			this.TDeh.WatermarkText = "انتخاب با F1";
			this.TDeh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TDeh_KeyDown);
			// 
			// LDeh
			// 
			this.LDeh.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.LDeh.AutoSize = true;
			this.LDeh.BackColor = System.Drawing.Color.Transparent;
			this.LDeh.Location = new System.Drawing.Point(987, 2);
			this.LDeh.Name = "LDeh";
			this.LDeh.Size = new System.Drawing.Size(35, 15);
			this.LDeh.TabIndex = 258;
			this.LDeh.Text = "دهیاری";
			// 
			// ChSal
			// 
			this.ChSal.AutoSize = true;
			this.ChSal.Location = new System.Drawing.Point(4, 28);
			this.ChSal.Name = "ChSal";
			this.ChSal.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this.ChSal.Size = new System.Drawing.Size(69, 15);
			this.ChSal.TabIndex = 236;
			this.ChSal.Text = "سال جاری";
			this.ChSal.CheckedChanged += new System.EventHandler(this.ChSal_CheckedChanged);
			// 
			// tab1
			// 
			this.tab1.BackColor = System.Drawing.Color.Transparent;
			this.tab1.CanReorderTabs = false;
			this.tab1.Controls.Add(this.tabControlPanel1);
			this.tab1.Controls.Add(this.tabControlPanel5);
			this.tab1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.tab1.Location = new System.Drawing.Point(0, 25);
			this.tab1.Name = "tab1";
			this.tab1.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F);
			this.tab1.SelectedTabIndex = 0;
			this.tab1.Size = new System.Drawing.Size(1028, 653);
			this.tab1.TabIndex = 188;
			this.tab1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.SingleLineFit;
			this.tab1.Tabs.Add(this.tabItem1);
			this.tab1.Tabs.Add(this.tabItem5);
			this.tab1.SelectedTabChanged += new DevComponents.DotNetBar.TabStrip.SelectedTabChangedEventHandler(this.tab1_SelectedTabChanged);
			// 
			// tabControlPanel1
			// 
			this.tabControlPanel1.Controls.Add(this.Dg);
			this.tabControlPanel1.Controls.Add(this.tabControl2);
			this.tabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.tabControlPanel1.Location = new System.Drawing.Point(0, 26);
			this.tabControlPanel1.Name = "tabControlPanel1";
			this.tabControlPanel1.Padding = new System.Windows.Forms.Padding(1);
			this.tabControlPanel1.Size = new System.Drawing.Size(1028, 627);
			this.tabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
			this.tabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
			this.tabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
			this.tabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
			this.tabControlPanel1.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
			this.tabControlPanel1.Style.GradientAngle = 90;
			this.tabControlPanel1.TabIndex = 1;
			this.tabControlPanel1.TabItem = this.tabItem1;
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
			this.Dg.Location = new System.Drawing.Point(1, 1);
			this.Dg.Name = "Dg";
			this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
			this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
			this.Dg.ScrollBarWidth = 17;
			this.Dg.Size = new System.Drawing.Size(1026, 445);
			this.Dg.TabIndex = 201;
			this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
			this.Dg.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Dg_MouseDown);
			this.Dg.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyUp);
			// 
			// tabControl2
			// 
			this.tabControl2.CanReorderTabs = false;
			this.tabControl2.CloseButtonOnTabsAlwaysDisplayed = false;
			this.tabControl2.Controls.Add(this.tabControlPanel3);
			this.tabControl2.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.tabControl2.Location = new System.Drawing.Point(1, 446);
			this.tabControl2.Name = "tabControl2";
			this.tabControl2.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
			this.tabControl2.SelectedTabIndex = 0;
			this.tabControl2.Size = new System.Drawing.Size(1026, 180);
			this.tabControl2.TabIndex = 200;
			this.tabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.SingleLineFit;
			this.tabControl2.Tabs.Add(this.tabItem3);
			this.tabControl2.TabsVisible = false;
			this.tabControl2.Text = "tabControl2";
			this.tabControl2.Click += new System.EventHandler(this.tabControl2_Click);
			// 
			// tabControlPanel3
			// 
			this.tabControlPanel3.Controls.Add(this.labelX16);
			this.tabControlPanel3.Controls.Add(this.TZaArzMabar2);
			this.tabControlPanel3.Controls.Add(this.labelX17);
			this.tabControlPanel3.Controls.Add(this.TTaArzMabar2);
			this.tabControlPanel3.Controls.Add(this.labelX18);
			this.tabControlPanel3.Controls.Add(this.TAsArzMabar2);
			this.tabControlPanel3.Controls.Add(this.labelX19);
			this.tabControlPanel3.Controls.Add(this.labelX14);
			this.tabControlPanel3.Controls.Add(this.TZaArzMabar);
			this.tabControlPanel3.Controls.Add(this.labelX49);
			this.tabControlPanel3.Controls.Add(this.TTaArzMabar);
			this.tabControlPanel3.Controls.Add(this.labelX42);
			this.tabControlPanel3.Controls.Add(this.TAsArzMabar);
			this.tabControlPanel3.Controls.Add(this.labelX46);
			this.tabControlPanel3.Controls.Add(this.labelX13);
			this.tabControlPanel3.Controls.Add(this.labelX12);
			this.tabControlPanel3.Controls.Add(this.comboBoxEx1);
			this.tabControlPanel3.Controls.Add(this.textboxX_fensaroAll1);
			this.tabControlPanel3.Controls.Add(this.labelX10);
			this.tabControlPanel3.Controls.Add(this.textboxX_fensaroAll2);
			this.tabControlPanel3.Controls.Add(this.labelX11);
			this.tabControlPanel3.Controls.Add(this.labelX3);
			this.tabControlPanel3.Controls.Add(this.Co1);
			this.tabControlPanel3.Controls.Add(this.labelX1);
			this.tabControlPanel3.Controls.Add(this.TId);
			this.tabControlPanel3.Controls.Add(this.TName);
			this.tabControlPanel3.Controls.Add(this.TSharh);
			this.tabControlPanel3.Controls.Add(this.labelX15);
			this.tabControlPanel3.Controls.Add(this.labelX9);
			this.tabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill;
			this.tabControlPanel3.Location = new System.Drawing.Point(0, 26);
			this.tabControlPanel3.Name = "tabControlPanel3";
			this.tabControlPanel3.Padding = new System.Windows.Forms.Padding(1);
			this.tabControlPanel3.Size = new System.Drawing.Size(1026, 154);
			this.tabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
			this.tabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
			this.tabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
			this.tabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
			this.tabControlPanel3.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
			this.tabControlPanel3.Style.GradientAngle = 90;
			this.tabControlPanel3.TabIndex = 1;
			this.tabControlPanel3.TabItem = this.tabItem3;
			this.tabControlPanel3.Click += new System.EventHandler(this.tabControlPanel3_Click);
			// 
			// labelX16
			// 
			this.labelX16.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX16.AutoSize = true;
			this.labelX16.BackColor = System.Drawing.Color.Transparent;
			this.labelX16.Location = new System.Drawing.Point(147, 71);
			this.labelX16.Name = "labelX16";
			this.labelX16.Size = new System.Drawing.Size(13, 15);
			this.labelX16.TabIndex = 305;
			this.labelX16.Text = "%";
			// 
			// TZaArzMabar2
			// 
			this.TZaArzMabar2.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TZaArzMabar2.BackColor = System.Drawing.Color.White;
			this.TZaArzMabar2.Border.Class = "TextBoxBorder";
			this.TZaArzMabar2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TZaArzMabar2.Location = new System.Drawing.Point(163, 67);
			this.TZaArzMabar2.MaxLength = 5;
			this.TZaArzMabar2.Name = "TZaArzMabar2";
			this.TZaArzMabar2.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TZaArzMabar2.Size = new System.Drawing.Size(49, 20);
			this.TZaArzMabar2.TabIndex = 119;
			this.TZaArzMabar2.TypeAll = fensaro.TypeAll.Nothing;
			this.TZaArzMabar2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			this.TZaArzMabar2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TZaArzMabar2_KeyPress);
			// 
			// labelX17
			// 
			this.labelX17.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX17.AutoSize = true;
			this.labelX17.BackColor = System.Drawing.Color.Transparent;
			this.labelX17.Location = new System.Drawing.Point(606, 68);
			this.labelX17.Name = "labelX17";
			this.labelX17.Size = new System.Drawing.Size(57, 15);
			this.labelX17.TabIndex = 304;
			this.labelX17.Text = "تا عرض معبر";
			// 
			// TTaArzMabar2
			// 
			this.TTaArzMabar2.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TTaArzMabar2.BackColor = System.Drawing.Color.White;
			this.TTaArzMabar2.Border.Class = "TextBoxBorder";
			this.TTaArzMabar2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TTaArzMabar2.Location = new System.Drawing.Point(422, 67);
			this.TTaArzMabar2.MaxLength = 3;
			this.TTaArzMabar2.Name = "TTaArzMabar2";
			this.TTaArzMabar2.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TTaArzMabar2.Size = new System.Drawing.Size(178, 20);
			this.TTaArzMabar2.TabIndex = 118;
			this.TTaArzMabar2.TypeAll = fensaro.TypeAll.NikAdadi;
			this.TTaArzMabar2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			// 
			// labelX18
			// 
			this.labelX18.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX18.AutoSize = true;
			this.labelX18.BackColor = System.Drawing.Color.Transparent;
			this.labelX18.Location = new System.Drawing.Point(829, 68);
			this.labelX18.Name = "labelX18";
			this.labelX18.Size = new System.Drawing.Size(57, 15);
			this.labelX18.TabIndex = 303;
			this.labelX18.Text = "از عرض معبر";
			// 
			// TAsArzMabar2
			// 
			this.TAsArzMabar2.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TAsArzMabar2.BackColor = System.Drawing.Color.White;
			this.TAsArzMabar2.Border.Class = "TextBoxBorder";
			this.TAsArzMabar2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TAsArzMabar2.Location = new System.Drawing.Point(682, 67);
			this.TAsArzMabar2.MaxLength = 3;
			this.TAsArzMabar2.Name = "TAsArzMabar2";
			this.TAsArzMabar2.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TAsArzMabar2.Size = new System.Drawing.Size(137, 20);
			this.TAsArzMabar2.TabIndex = 117;
			this.TAsArzMabar2.TypeAll = fensaro.TypeAll.NikAdadi;
			this.TAsArzMabar2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			// 
			// labelX19
			// 
			this.labelX19.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX19.AutoSize = true;
			this.labelX19.BackColor = System.Drawing.Color.Transparent;
			this.labelX19.Location = new System.Drawing.Point(218, 68);
			this.labelX19.Name = "labelX19";
			this.labelX19.Size = new System.Drawing.Size(102, 15);
			this.labelX19.TabIndex = 302;
			this.labelX19.Text = "ضریب افزایش / کاهش";
			// 
			// labelX14
			// 
			this.labelX14.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX14.AutoSize = true;
			this.labelX14.BackColor = System.Drawing.Color.Transparent;
			this.labelX14.Location = new System.Drawing.Point(147, 45);
			this.labelX14.Name = "labelX14";
			this.labelX14.Size = new System.Drawing.Size(13, 15);
			this.labelX14.TabIndex = 298;
			this.labelX14.Text = "%";
			// 
			// TZaArzMabar
			// 
			this.TZaArzMabar.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TZaArzMabar.BackColor = System.Drawing.Color.White;
			this.TZaArzMabar.Border.Class = "TextBoxBorder";
			this.TZaArzMabar.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TZaArzMabar.Location = new System.Drawing.Point(163, 41);
			this.TZaArzMabar.MaxLength = 5;
			this.TZaArzMabar.Name = "TZaArzMabar";
			this.TZaArzMabar.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TZaArzMabar.Size = new System.Drawing.Size(49, 20);
			this.TZaArzMabar.TabIndex = 116;
			this.TZaArzMabar.TypeAll = fensaro.TypeAll.Nothing;
			this.TZaArzMabar.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			this.TZaArzMabar.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TZaArzMabar_KeyPress);
			// 
			// labelX49
			// 
			this.labelX49.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX49.AutoSize = true;
			this.labelX49.BackColor = System.Drawing.Color.Transparent;
			this.labelX49.Location = new System.Drawing.Point(606, 42);
			this.labelX49.Name = "labelX49";
			this.labelX49.Size = new System.Drawing.Size(57, 15);
			this.labelX49.TabIndex = 296;
			this.labelX49.Text = "تا عرض معبر";
			// 
			// TTaArzMabar
			// 
			this.TTaArzMabar.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TTaArzMabar.BackColor = System.Drawing.Color.White;
			this.TTaArzMabar.Border.Class = "TextBoxBorder";
			this.TTaArzMabar.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TTaArzMabar.Location = new System.Drawing.Point(422, 41);
			this.TTaArzMabar.MaxLength = 3;
			this.TTaArzMabar.Name = "TTaArzMabar";
			this.TTaArzMabar.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TTaArzMabar.Size = new System.Drawing.Size(178, 20);
			this.TTaArzMabar.TabIndex = 115;
			this.TTaArzMabar.TypeAll = fensaro.TypeAll.NikAdadi;
			this.TTaArzMabar.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			// 
			// labelX42
			// 
			this.labelX42.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX42.AutoSize = true;
			this.labelX42.BackColor = System.Drawing.Color.Transparent;
			this.labelX42.Location = new System.Drawing.Point(829, 42);
			this.labelX42.Name = "labelX42";
			this.labelX42.Size = new System.Drawing.Size(57, 15);
			this.labelX42.TabIndex = 294;
			this.labelX42.Text = "از عرض معبر";
			// 
			// TAsArzMabar
			// 
			this.TAsArzMabar.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TAsArzMabar.BackColor = System.Drawing.Color.White;
			this.TAsArzMabar.Border.Class = "TextBoxBorder";
			this.TAsArzMabar.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TAsArzMabar.Location = new System.Drawing.Point(682, 41);
			this.TAsArzMabar.MaxLength = 3;
			this.TAsArzMabar.Name = "TAsArzMabar";
			this.TAsArzMabar.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TAsArzMabar.Size = new System.Drawing.Size(137, 20);
			this.TAsArzMabar.TabIndex = 114;
			this.TAsArzMabar.TypeAll = fensaro.TypeAll.NikAdadi;
			this.TAsArzMabar.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			// 
			// labelX46
			// 
			this.labelX46.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX46.AutoSize = true;
			this.labelX46.BackColor = System.Drawing.Color.Transparent;
			this.labelX46.Location = new System.Drawing.Point(218, 42);
			this.labelX46.Name = "labelX46";
			this.labelX46.Size = new System.Drawing.Size(102, 15);
			this.labelX46.TabIndex = 292;
			this.labelX46.Text = "ضریب افزایش / کاهش";
			// 
			// labelX13
			// 
			this.labelX13.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX13.AutoSize = true;
			this.labelX13.BackColor = System.Drawing.Color.Transparent;
			this.labelX13.Location = new System.Drawing.Point(141, 21);
			this.labelX13.Name = "labelX13";
			this.labelX13.Size = new System.Drawing.Size(19, 15);
			this.labelX13.TabIndex = 239;
			this.labelX13.Text = "ریال";
			// 
			// labelX12
			// 
			this.labelX12.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX12.AutoSize = true;
			this.labelX12.BackColor = System.Drawing.Color.Transparent;
			this.labelX12.Location = new System.Drawing.Point(204, 0);
			this.labelX12.Name = "labelX12";
			this.labelX12.Size = new System.Drawing.Size(51, 15);
			this.labelX12.TabIndex = 238;
			this.labelX12.Text = "گروه روستا";
			this.labelX12.Visible = false;
			// 
			// comboBoxEx1
			// 
			this.comboBoxEx1.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.comboBoxEx1.DisplayMember = "Text";
			this.comboBoxEx1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
			this.comboBoxEx1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.comboBoxEx1.FormattingEnabled = true;
			this.comboBoxEx1.ItemHeight = 14;
			this.comboBoxEx1.Items.AddRange(new object[] {
            this.comboItem5,
            this.comboItem8,
            this.comboItem9,
            this.comboItem10,
            this.comboItem11});
			this.comboBoxEx1.Location = new System.Drawing.Point(51, -5);
			this.comboBoxEx1.Name = "comboBoxEx1";
			this.comboBoxEx1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
			this.comboBoxEx1.Size = new System.Drawing.Size(137, 20);
			this.comboBoxEx1.TabIndex = 111;
			this.comboBoxEx1.Visible = false;
			this.comboBoxEx1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.comboBoxEx1_KeyDown);
			// 
			// comboItem5
			// 
			this.comboItem5.Text = "الف";
			this.comboItem5.TextAlignment = System.Drawing.StringAlignment.Far;
			this.comboItem5.TextLineAlignment = System.Drawing.StringAlignment.Far;
			// 
			// comboItem8
			// 
			this.comboItem8.Text = "ب";
			this.comboItem8.TextAlignment = System.Drawing.StringAlignment.Far;
			this.comboItem8.TextLineAlignment = System.Drawing.StringAlignment.Far;
			// 
			// comboItem9
			// 
			this.comboItem9.Text = "ج";
			this.comboItem9.TextAlignment = System.Drawing.StringAlignment.Far;
			this.comboItem9.TextLineAlignment = System.Drawing.StringAlignment.Far;
			// 
			// comboItem10
			// 
			this.comboItem10.Text = "د";
			this.comboItem10.TextAlignment = System.Drawing.StringAlignment.Far;
			this.comboItem10.TextLineAlignment = System.Drawing.StringAlignment.Far;
			// 
			// comboItem11
			// 
			this.comboItem11.Text = "ه";
			this.comboItem11.TextAlignment = System.Drawing.StringAlignment.Far;
			this.comboItem11.TextLineAlignment = System.Drawing.StringAlignment.Far;
			// 
			// textboxX_fensaroAll1
			// 
			this.textboxX_fensaroAll1.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.textboxX_fensaroAll1.BackColor = System.Drawing.Color.White;
			this.textboxX_fensaroAll1.Border.Class = "TextBoxBorder";
			this.textboxX_fensaroAll1.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.textboxX_fensaroAll1.Location = new System.Drawing.Point(163, 93);
			this.textboxX_fensaroAll1.MaxLength = 10;
			this.textboxX_fensaroAll1.Name = "textboxX_fensaroAll1";
			this.textboxX_fensaroAll1.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.textboxX_fensaroAll1.Size = new System.Drawing.Size(182, 20);
			this.textboxX_fensaroAll1.TabIndex = 121;
			this.textboxX_fensaroAll1.TypeAll = fensaro.TypeAll.DateAdad;
			this.textboxX_fensaroAll1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			// 
			// labelX10
			// 
			this.labelX10.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX10.AutoSize = true;
			this.labelX10.BackColor = System.Drawing.Color.Transparent;
			this.labelX10.Location = new System.Drawing.Point(360, 94);
			this.labelX10.Name = "labelX10";
			this.labelX10.Size = new System.Drawing.Size(52, 15);
			this.labelX10.TabIndex = 236;
			this.labelX10.Text = "تاریخ اجرا تا";
			// 
			// textboxX_fensaroAll2
			// 
			this.textboxX_fensaroAll2.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.textboxX_fensaroAll2.BackColor = System.Drawing.Color.LemonChiffon;
			this.textboxX_fensaroAll2.Border.Class = "TextBoxBorder";
			this.textboxX_fensaroAll2.Enabled = false;
			this.textboxX_fensaroAll2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.textboxX_fensaroAll2.Location = new System.Drawing.Point(682, 93);
			this.textboxX_fensaroAll2.MaxLength = 10;
			this.textboxX_fensaroAll2.Name = "textboxX_fensaroAll2";
			this.textboxX_fensaroAll2.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
			this.textboxX_fensaroAll2.Size = new System.Drawing.Size(137, 20);
			this.textboxX_fensaroAll2.TabIndex = 120;
			this.textboxX_fensaroAll2.TypeAll = fensaro.TypeAll.DateAdad;
			this.textboxX_fensaroAll2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			// 
			// labelX11
			// 
			this.labelX11.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX11.AutoSize = true;
			this.labelX11.BackColor = System.Drawing.Color.Transparent;
			this.labelX11.Location = new System.Drawing.Point(827, 94);
			this.labelX11.Name = "labelX11";
			this.labelX11.Size = new System.Drawing.Size(59, 15);
			this.labelX11.TabIndex = 235;
			this.labelX11.Text = "تاریخ اجرا از ";
			// 
			// labelX3
			// 
			this.labelX3.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX3.AutoSize = true;
			this.labelX3.BackColor = System.Drawing.Color.Transparent;
			this.labelX3.Location = new System.Drawing.Point(833, 21);
			this.labelX3.Name = "labelX3";
			this.labelX3.Size = new System.Drawing.Size(49, 15);
			this.labelX3.TabIndex = 232;
			this.labelX3.Text = "نوع کاربری";
			// 
			// Co1
			// 
			this.Co1.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.Co1.DisplayMember = "Text";
			this.Co1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
			this.Co1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.Co1.FormattingEnabled = true;
			this.Co1.ItemHeight = 14;
			this.Co1.Items.AddRange(new object[] {
            this.ComboItem2,
            this.comboItem12,
            this.comboItem13});
			this.Co1.Location = new System.Drawing.Point(422, 16);
			this.Co1.Name = "Co1";
			this.Co1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
			this.Co1.Size = new System.Drawing.Size(397, 20);
			this.Co1.TabIndex = 112;
			this.Co1.SelectedIndexChanged += new System.EventHandler(this.Co1_SelectedIndexChanged);
			this.Co1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co1_KeyDown);
			// 
			// ComboItem2
			// 
			this.ComboItem2.Text = "مسکونی";
			this.ComboItem2.TextAlignment = System.Drawing.StringAlignment.Far;
			this.ComboItem2.TextLineAlignment = System.Drawing.StringAlignment.Far;
			// 
			// comboItem12
			// 
			this.comboItem12.Text = "تجاری";
			this.comboItem12.TextAlignment = System.Drawing.StringAlignment.Far;
			this.comboItem12.TextLineAlignment = System.Drawing.StringAlignment.Far;
			// 
			// comboItem13
			// 
			this.comboItem13.Text = "اداری";
			this.comboItem13.TextAlignment = System.Drawing.StringAlignment.Far;
			this.comboItem13.TextLineAlignment = System.Drawing.StringAlignment.Far;
			// 
			// labelX1
			// 
			this.labelX1.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX1.AutoSize = true;
			this.labelX1.BackColor = System.Drawing.Color.Transparent;
			this.labelX1.Location = new System.Drawing.Point(969, 33);
			this.labelX1.Name = "labelX1";
			this.labelX1.Size = new System.Drawing.Size(13, 15);
			this.labelX1.TabIndex = 230;
			this.labelX1.Text = "کد";
			this.labelX1.Visible = false;
			// 
			// TId
			// 
			this.TId.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TId.BackColor = System.Drawing.Color.White;
			this.TId.Border.Class = "TextBoxBorder";
			this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TId.Location = new System.Drawing.Point(917, 54);
			this.TId.MaxLength = 9;
			this.TId.Name = "TId";
			this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TId.Size = new System.Drawing.Size(65, 20);
			this.TId.TabIndex = 1;
			this.TId.TypeAll = fensaro.TypeAll.NikAdadi;
			this.TId.Visible = false;
			this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			this.TId.TextChanged += new System.EventHandler(this.TId_TextChanged);
			// 
			// TName
			// 
			this.TName.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TName.BackColor = System.Drawing.Color.LemonChiffon;
			this.TName.Border.Class = "TextBoxBorder";
			this.TName.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TName.Location = new System.Drawing.Point(163, 15);
			this.TName.MaxLength = 15;
			this.TName.Name = "TName";
			this.TName.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
			this.TName.Size = new System.Drawing.Size(182, 20);
			this.TName.TabIndex = 113;
			this.TName.TypeAll = fensaro.TypeAll.Adad;
			this.TName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			this.TName.TextChanged += new System.EventHandler(this.TName_TextChanged);
			// 
			// TSharh
			// 
			this.TSharh.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TSharh.BackColor = System.Drawing.Color.White;
			this.TSharh.Border.Class = "TextBoxBorder";
			this.TSharh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TSharh.Location = new System.Drawing.Point(163, 119);
			this.TSharh.MaxLength = 200;
			this.TSharh.Name = "TSharh";
			this.TSharh.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TSharh.Size = new System.Drawing.Size(656, 20);
			this.TSharh.TabIndex = 123;
			this.TSharh.TypeAll = fensaro.TypeAll.Nothing;
			this.TSharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			this.TSharh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
			// 
			// labelX15
			// 
			this.labelX15.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX15.AutoSize = true;
			this.labelX15.BackColor = System.Drawing.Color.Transparent;
			this.labelX15.Location = new System.Drawing.Point(360, 20);
			this.labelX15.Name = "labelX15";
			this.labelX15.Size = new System.Drawing.Size(22, 15);
			this.labelX15.TabIndex = 221;
			this.labelX15.Text = "مبلغ";
			// 
			// labelX9
			// 
			this.labelX9.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX9.AutoSize = true;
			this.labelX9.BackColor = System.Drawing.Color.Transparent;
			this.labelX9.Location = new System.Drawing.Point(862, 120);
			this.labelX9.Name = "labelX9";
			this.labelX9.Size = new System.Drawing.Size(24, 15);
			this.labelX9.TabIndex = 215;
			this.labelX9.Text = "شرح";
			// 
			// tabItem3
			// 
			this.tabItem3.AttachedControl = this.tabControlPanel3;
			this.tabItem3.Name = "tabItem3";
			this.tabItem3.Text = "مشخصات";
			// 
			// tabItem1
			// 
			this.tabItem1.AttachedControl = this.tabControlPanel1;
			this.tabItem1.Name = "tabItem1";
			this.tabItem1.Text = "ارزش معاملاتی عرصه";
			// 
			// tabControlPanel5
			// 
			this.tabControlPanel5.Controls.Add(this.DgDaftarche);
			this.tabControlPanel5.Controls.Add(this.tabControl4);
			this.tabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill;
			this.tabControlPanel5.Location = new System.Drawing.Point(0, 26);
			this.tabControlPanel5.Name = "tabControlPanel5";
			this.tabControlPanel5.Padding = new System.Windows.Forms.Padding(1);
			this.tabControlPanel5.Size = new System.Drawing.Size(1028, 627);
			this.tabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
			this.tabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
			this.tabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
			this.tabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
			this.tabControlPanel5.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
			this.tabControlPanel5.Style.GradientAngle = 90;
			this.tabControlPanel5.TabIndex = 3;
			this.tabControlPanel5.TabItem = this.tabItem5;
			// 
			// DgDaftarche
			// 
			this.DgDaftarche.AlternatingColors = true;
			this.DgDaftarche.BackColor = System.Drawing.Color.WhiteSmoke;
			DgDaftarche_DesignTimeLayout.LayoutString = resources.GetString("DgDaftarche_DesignTimeLayout.LayoutString");
			this.DgDaftarche.DesignTimeLayout = DgDaftarche_DesignTimeLayout;
			this.DgDaftarche.Dock = System.Windows.Forms.DockStyle.Fill;
			this.DgDaftarche.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
			this.DgDaftarche.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
			this.DgDaftarche.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
			this.DgDaftarche.Font = new System.Drawing.Font("Tahoma", 8F);
			this.DgDaftarche.GroupByBoxVisible = false;
			this.DgDaftarche.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
			this.DgDaftarche.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far;
			this.DgDaftarche.Location = new System.Drawing.Point(1, 1);
			this.DgDaftarche.Name = "DgDaftarche";
			this.DgDaftarche.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
			this.DgDaftarche.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
			this.DgDaftarche.ScrollBarWidth = 17;
			this.DgDaftarche.Size = new System.Drawing.Size(1026, 472);
			this.DgDaftarche.TabIndex = 193;
			this.DgDaftarche.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
			this.DgDaftarche.MouseDown += new System.Windows.Forms.MouseEventHandler(this.DgDaftarche_MouseDown);
			this.DgDaftarche.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgDaftarche_KeyUp);
			this.DgDaftarche.FormattingRow += new Janus.Windows.GridEX.RowLoadEventHandler(this.DgDaftarche_FormattingRow);
			// 
			// tabControl4
			// 
			this.tabControl4.CanReorderTabs = true;
			this.tabControl4.Controls.Add(this.tabControlPanel6);
			this.tabControl4.Controls.Add(this.tabControlPanel2);
			this.tabControl4.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.tabControl4.Location = new System.Drawing.Point(1, 473);
			this.tabControl4.Name = "tabControl4";
			this.tabControl4.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F);
			this.tabControl4.SelectedTabIndex = 0;
			this.tabControl4.Size = new System.Drawing.Size(1026, 153);
			this.tabControl4.TabIndex = 198;
			this.tabControl4.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.SingleLineFit;
			this.tabControl4.Tabs.Add(this.tabItem6);
			this.tabControl4.Tabs.Add(this.tabItem2);
			this.tabControl4.TabsVisible = false;
			this.tabControl4.Text = "tabControl4";
			// 
			// tabControlPanel6
			// 
			this.tabControlPanel6.Controls.Add(this.labelX5);
			this.tabControlPanel6.Controls.Add(this.Co2);
			this.tabControlPanel6.Controls.Add(this.TIdD);
			this.tabControlPanel6.Controls.Add(this.labelX2);
			this.tabControlPanel6.Controls.Add(this.TTaMetrajh);
			this.tabControlPanel6.Controls.Add(this.labelX8);
			this.tabControlPanel6.Controls.Add(this.TAzMetrajh);
			this.tabControlPanel6.Controls.Add(this.labelX7);
			this.tabControlPanel6.Controls.Add(this.TSharhlist);
			this.tabControlPanel6.Controls.Add(this.labelX4);
			this.tabControlPanel6.Controls.Add(this.TDarsad);
			this.tabControlPanel6.Controls.Add(this.labelX6);
			this.tabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill;
			this.tabControlPanel6.Location = new System.Drawing.Point(0, 26);
			this.tabControlPanel6.Name = "tabControlPanel6";
			this.tabControlPanel6.Padding = new System.Windows.Forms.Padding(1);
			this.tabControlPanel6.Size = new System.Drawing.Size(1026, 127);
			this.tabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
			this.tabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
			this.tabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
			this.tabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
			this.tabControlPanel6.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
			this.tabControlPanel6.Style.GradientAngle = 90;
			this.tabControlPanel6.TabIndex = 1;
			this.tabControlPanel6.TabItem = this.tabItem6;
			// 
			// labelX5
			// 
			this.labelX5.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX5.AutoSize = true;
			this.labelX5.BackColor = System.Drawing.Color.Transparent;
			this.labelX5.Location = new System.Drawing.Point(804, 29);
			this.labelX5.Name = "labelX5";
			this.labelX5.Size = new System.Drawing.Size(49, 15);
			this.labelX5.TabIndex = 234;
			this.labelX5.Text = "نوع کاربری";
			// 
			// Co2
			// 
			this.Co2.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.Co2.DisplayMember = "Text";
			this.Co2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
			this.Co2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.Co2.FormattingEnabled = true;
			this.Co2.ItemHeight = 14;
			this.Co2.Items.AddRange(new object[] {
            this.comboItem1,
            this.comboItem3,
            this.comboItem4,
            this.comboItem6,
            this.comboItem7});
			this.Co2.Location = new System.Drawing.Point(302, 27);
			this.Co2.Name = "Co2";
			this.Co2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
			this.Co2.Size = new System.Drawing.Size(496, 20);
			this.Co2.TabIndex = 11;
			this.Co2.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co2_KeyDown);
			// 
			// comboItem1
			// 
			this.comboItem1.Text = "خدماتی ، آموزشی ، فرهنگی ، بهداشتی - درمانی ، تفریحی - ورزشی ، گردشگری ، هتلداری و ...";
			this.comboItem1.TextAlignment = System.Drawing.StringAlignment.Far;
			this.comboItem1.TextLineAlignment = System.Drawing.StringAlignment.Far;
			// 
			// comboItem3
			// 
			this.comboItem3.Text = "صنعتی - کارگاهی ، حمل و نقل ، انبار و توقفگاه";
			this.comboItem3.TextAlignment = System.Drawing.StringAlignment.Far;
			this.comboItem3.TextLineAlignment = System.Drawing.StringAlignment.Far;
			// 
			// comboItem4
			// 
			this.comboItem4.Text = "باغات ، اراضی مزروعی آبی ، دامپروری ، پرورش طیور و آبزیان ، پرورش گل و گیاه و ...";
			this.comboItem4.TextAlignment = System.Drawing.StringAlignment.Far;
			this.comboItem4.TextLineAlignment = System.Drawing.StringAlignment.Far;
			// 
			// comboItem6
			// 
			this.comboItem6.Text = "اراضی مزروعی دیمی";
			this.comboItem6.TextAlignment = System.Drawing.StringAlignment.Far;
			this.comboItem6.TextLineAlignment = System.Drawing.StringAlignment.Far;
			// 
			// comboItem7
			// 
			this.comboItem7.Text = "سایر";
			this.comboItem7.TextAlignment = System.Drawing.StringAlignment.Far;
			this.comboItem7.TextLineAlignment = System.Drawing.StringAlignment.Far;
			// 
			// TIdD
			// 
			this.TIdD.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TIdD.BackColor = System.Drawing.Color.White;
			this.TIdD.Border.Class = "TextBoxBorder";
			this.TIdD.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TIdD.Location = new System.Drawing.Point(934, 43);
			this.TIdD.MaxLength = 10;
			this.TIdD.Name = "TIdD";
			this.TIdD.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TIdD.Size = new System.Drawing.Size(48, 20);
			this.TIdD.TabIndex = 230;
			this.TIdD.TypeAll = fensaro.TypeAll.NikAdadi;
			this.TIdD.Visible = false;
			this.TIdD.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			this.TIdD.TextChanged += new System.EventHandler(this.TIdD_TextChanged);
			// 
			// labelX2
			// 
			this.labelX2.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX2.AutoSize = true;
			this.labelX2.BackColor = System.Drawing.Color.Transparent;
			this.labelX2.Location = new System.Drawing.Point(145, 32);
			this.labelX2.Name = "labelX2";
			this.labelX2.Size = new System.Drawing.Size(13, 15);
			this.labelX2.TabIndex = 221;
			this.labelX2.Text = "%";
			this.labelX2.Visible = false;
			// 
			// TTaMetrajh
			// 
			this.TTaMetrajh.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TTaMetrajh.BackColor = System.Drawing.Color.White;
			this.TTaMetrajh.Border.Class = "TextBoxBorder";
			this.TTaMetrajh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TTaMetrajh.Location = new System.Drawing.Point(164, 54);
			this.TTaMetrajh.MaxLength = 10;
			this.TTaMetrajh.Name = "TTaMetrajh";
			this.TTaMetrajh.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TTaMetrajh.Size = new System.Drawing.Size(137, 20);
			this.TTaMetrajh.TabIndex = 14;
			this.TTaMetrajh.TypeAll = fensaro.TypeAll.DateAdad;
			this.TTaMetrajh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			this.TTaMetrajh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TTaMetrajh_KeyDown);
			this.TTaMetrajh.TextChanged += new System.EventHandler(this.TTaMetrajh_TextChanged);
			// 
			// labelX8
			// 
			this.labelX8.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX8.AutoSize = true;
			this.labelX8.BackColor = System.Drawing.Color.Transparent;
			this.labelX8.Location = new System.Drawing.Point(307, 55);
			this.labelX8.Name = "labelX8";
			this.labelX8.Size = new System.Drawing.Size(52, 15);
			this.labelX8.TabIndex = 219;
			this.labelX8.Text = "تاریخ اجرا تا";
			// 
			// TAzMetrajh
			// 
			this.TAzMetrajh.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TAzMetrajh.BackColor = System.Drawing.Color.LemonChiffon;
			this.TAzMetrajh.Border.Class = "TextBoxBorder";
			this.TAzMetrajh.Enabled = false;
			this.TAzMetrajh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TAzMetrajh.Location = new System.Drawing.Point(661, 53);
			this.TAzMetrajh.MaxLength = 10;
			this.TAzMetrajh.Name = "TAzMetrajh";
			this.TAzMetrajh.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
			this.TAzMetrajh.Size = new System.Drawing.Size(137, 20);
			this.TAzMetrajh.TabIndex = 13;
			this.TAzMetrajh.TypeAll = fensaro.TypeAll.DateAdad;
			this.TAzMetrajh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			this.TAzMetrajh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TAzMetrajh_KeyDown);
			// 
			// labelX7
			// 
			this.labelX7.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX7.AutoSize = true;
			this.labelX7.BackColor = System.Drawing.Color.Transparent;
			this.labelX7.Location = new System.Drawing.Point(804, 54);
			this.labelX7.Name = "labelX7";
			this.labelX7.Size = new System.Drawing.Size(59, 15);
			this.labelX7.TabIndex = 217;
			this.labelX7.Text = "تاریخ اجرا از ";
			// 
			// TSharhlist
			// 
			this.TSharhlist.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TSharhlist.BackColor = System.Drawing.Color.White;
			this.TSharhlist.Border.Class = "TextBoxBorder";
			this.TSharhlist.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TSharhlist.Location = new System.Drawing.Point(164, 79);
			this.TSharhlist.MaxLength = 200;
			this.TSharhlist.Name = "TSharhlist";
			this.TSharhlist.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TSharhlist.Size = new System.Drawing.Size(634, 20);
			this.TSharhlist.TabIndex = 15;
			this.TSharhlist.TypeAll = fensaro.TypeAll.Nothing;
			this.TSharhlist.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			this.TSharhlist.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharhlist_KeyDown);
			// 
			// labelX4
			// 
			this.labelX4.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX4.AutoSize = true;
			this.labelX4.BackColor = System.Drawing.Color.Transparent;
			this.labelX4.Location = new System.Drawing.Point(804, 80);
			this.labelX4.Name = "labelX4";
			this.labelX4.Size = new System.Drawing.Size(24, 15);
			this.labelX4.TabIndex = 215;
			this.labelX4.Text = "شرح";
			// 
			// TDarsad
			// 
			this.TDarsad.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TDarsad.BackColor = System.Drawing.Color.LemonChiffon;
			this.TDarsad.Border.Class = "TextBoxBorder";
			this.TDarsad.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TDarsad.Location = new System.Drawing.Point(164, 28);
			this.TDarsad.MaxLength = 3;
			this.TDarsad.Name = "TDarsad";
			this.TDarsad.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
			this.TDarsad.ShortcutsEnabled = false;
			this.TDarsad.Size = new System.Drawing.Size(76, 20);
			this.TDarsad.TabIndex = 12;
			this.TDarsad.TypeAll = fensaro.TypeAll.Nothing;
			this.TDarsad.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			this.TDarsad.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TDarsad_KeyDown);
			this.TDarsad.Leave += new System.EventHandler(this.TDarsad_Leave);
			this.TDarsad.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TDarsad_KeyPress);
			// 
			// labelX6
			// 
			this.labelX6.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX6.AutoSize = true;
			this.labelX6.BackColor = System.Drawing.Color.Transparent;
			this.labelX6.Location = new System.Drawing.Point(243, 29);
			this.labelX6.Name = "labelX6";
			this.labelX6.Size = new System.Drawing.Size(56, 15);
			this.labelX6.TabIndex = 209;
			this.labelX6.Text = "ضریب تعدیل";
			// 
			// tabItem6
			// 
			this.tabItem6.AttachedControl = this.tabControlPanel6;
			this.tabItem6.Name = "tabItem6";
			this.tabItem6.Text = "مشخصات";
			// 
			// tabControlPanel2
			// 
			this.tabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
			this.tabControlPanel2.Location = new System.Drawing.Point(0, 26);
			this.tabControlPanel2.Name = "tabControlPanel2";
			this.tabControlPanel2.Padding = new System.Windows.Forms.Padding(1);
			this.tabControlPanel2.Size = new System.Drawing.Size(1026, 127);
			this.tabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
			this.tabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
			this.tabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
			this.tabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
			this.tabControlPanel2.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
			this.tabControlPanel2.Style.GradientAngle = 90;
			this.tabControlPanel2.TabIndex = 2;
			this.tabControlPanel2.TabItem = this.tabItem2;
			// 
			// tabItem2
			// 
			this.tabItem2.AttachedControl = this.tabControlPanel2;
			this.tabItem2.Name = "tabItem2";
			this.tabItem2.Text = "tabItem2";
			this.tabItem2.Visible = false;
			// 
			// tabItem5
			// 
			this.tabItem5.AttachedControl = this.tabControlPanel5;
			this.tabItem5.Name = "tabItem5";
			this.tabItem5.Text = "ضرایب تعدیل برای سایر کاربری های املاک";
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
            this.toolStripButton1,
            this.ExportExcelButton,
            this.BindingNavigatorSeparator1,
            this.HelpToolStripButton,
            this.toolStripSeparator,
            this.TitleLabel});
			this.BindingNavigator1.Location = new System.Drawing.Point(0, 0);
			this.BindingNavigator1.MoveFirstItem = null;
			this.BindingNavigator1.MoveLastItem = null;
			this.BindingNavigator1.MoveNextItem = null;
			this.BindingNavigator1.MovePreviousItem = null;
			this.BindingNavigator1.Name = "BindingNavigator1";
			this.BindingNavigator1.PositionItem = null;
			this.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No;
			this.BindingNavigator1.Size = new System.Drawing.Size(1028, 25);
			this.BindingNavigator1.TabIndex = 34;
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
			// TitleLabel
			// 
			this.TitleLabel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right;
			this.TitleLabel.Font = new System.Drawing.Font("Microsoft Sans Serif", 9F, System.Drawing.FontStyle.Bold);
			this.TitleLabel.Name = "TitleLabel";
			this.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
			this.TitleLabel.Size = new System.Drawing.Size(811, 15);
			this.TitleLabel.Text = resources.GetString("TitleLabel.Text");
			this.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
			// 
			// OfficeFormAdorner1
			// 
			this.OfficeFormAdorner1.DocumentName = "                                                                                                                ضریب اراضی";
			this.OfficeFormAdorner1.Form = this;
			this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Silver;
			this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
			// 
			// toolStripButton1
			// 
			this.toolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
			this.toolStripButton1.Image = global::Bravara.Properties.Resources.Copy;
			this.toolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
			this.toolStripButton1.Name = "toolStripButton1";
			this.toolStripButton1.Size = new System.Drawing.Size(23, 22);
			this.toolStripButton1.Text = "کپی";
			this.toolStripButton1.Click += new System.EventHandler(this.toolStripButton1_Click);
			// 
			// Frm_AR_Am_Arse_Darsad2
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(1028, 678);
			this.Controls.Add(this.PanelEx1);
			this.Font = new System.Drawing.Font("Tahoma", 8F);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.KeyPreview = true;
			this.MaximizeBox = false;
			this.MaximumSize = new System.Drawing.Size(1028, 678);
			this.MinimizeBox = false;
			this.MinimumSize = new System.Drawing.Size(1028, 678);
			this.Name = "Frm_AR_Am_Arse_Darsad2";
			this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
			this.ShowIcon = false;
			this.ShowInTaskbar = false;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Text = "ارزش معاملاتی عرصه ";
			this.Shown += new System.EventHandler(this.Frm_AR_Am_Arse_Darsad_Shown);
			this.VisibleChanged += new System.EventHandler(this.Frm_AR_Am_Arse_Darsad_VisibleChanged);
			this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Frm_AR_Am_Arse_Darsad_FormClosing);
			this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Frm_AR_Am_Arse_Darsad_KeyDown);
			this.PanelEx1.ResumeLayout(false);
			this.PanelEx1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.tab1)).EndInit();
			this.tab1.ResumeLayout(false);
			this.tabControlPanel1.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.tabControl2)).EndInit();
			this.tabControl2.ResumeLayout(false);
			this.tabControlPanel3.ResumeLayout(false);
			this.tabControlPanel3.PerformLayout();
			this.tabControlPanel5.ResumeLayout(false);
			((System.ComponentModel.ISupportInitialize)(this.DgDaftarche)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.tabControl4)).EndInit();
			this.tabControl4.ResumeLayout(false);
			this.tabControlPanel6.ResumeLayout(false);
			this.tabControlPanel6.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
			this.BindingNavigator1.ResumeLayout(false);
			this.BindingNavigator1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
			this.ResumeLayout(false);

		}
		private System.ComponentModel.IContainer components = null;

		public int dgcount = 0;
		public int CodeList = 0;
		System.Data.DataTable dtr = new System.Data.DataTable();
		public string Sharh_save_deleteArzesh = "";
		public string Sharh_save_deleteDaftarche = "";
		System.Data.DataTable dtr2 = new System.Data.DataTable();
		public int lengh = 0;
        private string flagC = "0";
        public Frm_AR_Am_Arse_Darsad2()
		{
			InitializeComponent();
		}

		private void Frm_AR_Am_Arse_Darsad_Shown(object sender, EventArgs e)
		{
			ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ':' + Classfrm.dRemoteDate.Minute.ToString() + ':' + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", this.Text.Trim(), "", "");
			dgcount = 0;
			Resetarzesh();
			ResetDaftarche();
			TName.Focus();
		}

		public void Resetarzesh()
		{
			if (ClsFunction.code_dy.Substring(0, 2) == "26")
			{
				labelX42.Visible = false;
				TAsArzMabar.Visible = false;
				labelX49.Visible = false;
				TTaArzMabar.Visible = false;
				labelX46.Visible = false;
				TZaArzMabar.Visible = false;
				labelX14.Visible = false;
				labelX18.Visible = false;
				TAsArzMabar2.Visible = false;
				labelX17.Visible = false;
				TTaArzMabar2.Visible = false;
				labelX19.Visible = false;
				TZaArzMabar2.Visible = false;
				labelX16.Visible = false;
			}
			else
			{
				labelX42.Visible = true;
				TAsArzMabar.Visible = true;
				labelX49.Visible = true;
				TTaArzMabar.Visible = true;
				labelX46.Visible = true;
				TZaArzMabar.Visible = true;
				labelX14.Visible = true;
				labelX18.Visible = true;
				TAsArzMabar2.Visible = true;
				labelX17.Visible = true;
				TTaArzMabar2.Visible = true;
				labelX19.Visible = true;
				TZaArzMabar2.Visible = true;
				labelX16.Visible = true;
			}
			try
			{
				Dg.RootTable.FilterCondition = null;
			}
			catch { }
			Co1.SelectedIndex = 0;
			comboBoxEx1.SelectedIndex = 0;
			TDeh.Text = ClsFunction.Name_dy;
			TId.Text = " ";
			TId.Text = "";
			TId.Enabled = true;
			DgshowArzesh();
			Dg.Enabled = true;
			NewButton.Enabled = true;
			DeleteButton.Enabled = false;
			EditButton.Enabled = false;
			SaveButton.Enabled = true;
			tab1.Tabs[1].Visible = true;
			TName.Focus();
		}

		public void DgshowArzesh()
		{
			System.Data.DataTable dt = new System.Data.DataTable();
			string start = "";
			if (ChSal.Checked == true)
				start = "  and  DateAs>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'" +
						"  and  DateAs<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
			dt = ClsFunction.FunQry(false, "select Id, cast(GrohRosta as nvarchar(10)) as GrohRosta ," +
							" cast(Noe as nvarchar(10)) as Noe , Sharh , Mab,DateAs,DateTa " +
							"  from Table_ER_ArzeshMamelat where  code_dy='" + ClsFunction.code_dy + "' " +
							"  and   1=1  " + start + "  order by Id");
			try
			{
				DgDaftarche.DataSource = null;
				if (dt.Rows.Count > 0)
				{
					for (int i = 0; i <= dt.Rows.Count - 1; i++)
					{
						if (dt.Rows[i][1].ToString().Trim() == "0")
							dt.Rows[i][1] = "الف";
						if (dt.Rows[i][1].ToString().Trim() == "1")
							dt.Rows[i][1] = "ب";
						if (dt.Rows[i][1].ToString().Trim() == "2")
							dt.Rows[i][1] = "ج";
						if (dt.Rows[i][1].ToString().Trim() == "3")
							dt.Rows[i][1] = "د";
						if (dt.Rows[i][1].ToString().Trim() == "4")
							dt.Rows[i][1] = "ه";
						if (dt.Rows[i][2].ToString().Trim() == "0")
							dt.Rows[i][2] = "مسکونی";
						if (dt.Rows[i][2].ToString().Trim() == "1")
							dt.Rows[i][2] = "تجاری";
						if (dt.Rows[i][2].ToString().Trim() == "2")
							dt.Rows[i][2] = "اداری";
						if (dt.Rows[i][2].ToString().Trim() == "3")
							dt.Rows[i][2] = "سایر";
					}
				}
			}
			catch { }
			try
			{
				Dg.DataSource = null;
			}
			catch { }
			Dg.DataSource = dt;
			Dg.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
			if (dgcount == 1)
			{
				try
				{
					Dg.Row = Dg.RowCount - 1;
				}
				catch { }
			}
			if (dgcount == 0)
			{
				try
				{
					Dg.Row = -3;
				}
				catch { }
			}
		}

		public void ResetDaftarche()
		{
			try
			{
				DgDaftarche.RootTable.FilterCondition = null;
			}
			catch { }
			Co2.SelectedIndex = 0;
			TDeh.Text = ClsFunction.Name_dy;
			TIdD.Text = " ";
			TIdD.Text = "";
			TIdD.Enabled = true;
			DgDaftarche.Enabled = true;
			dgshowDaftarche();
			NewButton.Enabled = true;
			DeleteButton.Enabled = false;
			tab1.Tabs[0].Visible = true;
			TDarsad.Text = "";
			TSharhlist.Text = "";
			Co2.Enabled = true;
			TDarsad.Enabled = true;
			TSharhlist.Enabled = true;
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
			}
			else
			{
				TAzMetrajh.Text = "";
				TTaMetrajh.Text = "";
				TAzMetrajh.Enabled = true;
				TTaMetrajh.Enabled = true;
			}

			Co2.Focus();
		}

		public void dgshowDaftarche()
		{
			System.Data.DataTable dt = new System.Data.DataTable();
			string start = "";
			if (ChSal.Checked == true)
				start = "  and  DateAs>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'" +
					  "  and  DateAs<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'  ";
			dt = ClsFunction.FunQry(false, "select IdZ, Id, cast (NoeGroh as nvarchar(10)) as NoeGroh , Darsad, DateAs, DateTa, Shath " +
							" from Table_ER_ZaribTadilSayer where code_dy='" + ClsFunction.code_dy + "' and IdZ='" + CodeList + "' " + start +
							" order by Id");
			try
			{
				DgDaftarche.DataSource = null;
				if (dt.Rows.Count > 0)
				{
					for (int i = 0; i <= dt.Rows.Count - 1; i++)
					{
						if (dt.Rows[i][2].ToString().Trim() == "0")
							dt.Rows[i][2] = "خدماتی ، آموزشی ، فرهنگی ، بهداشتی - درمانی ، تفریحی - ورزشی ، گردشگری ، هتلداری و ...";
						if (dt.Rows[i][2].ToString().Trim() == "1")
							dt.Rows[i][2] = "صنعتی - کارگاهی ، حمل و نقل ، انبار و توقفگاه";
						if (dt.Rows[i][2].ToString().Trim() == "2")
							dt.Rows[i][2] = "باغات ، اراضی مزروعی آبی ، دامپروری ، پرورش طیور و آبزیان ، پرورش گل و گیاه و ...";
						if (dt.Rows[i][2].ToString().Trim() == "3")
							dt.Rows[i][2] = "اراضی مزروعی دیمی";
						if (dt.Rows[i][2].ToString().Trim() == "4")
							dt.Rows[i][2] = "سایر";
					}
				}
			}
			catch { }
			DgDaftarche.DataSource = dt;
			DgDaftarche.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False;
			if (dgcount == 1)
			{
				try
				{
					DgDaftarche.Row = DgDaftarche.RowCount - 1;
				}
				catch { }
			}
			if (dgcount == 0)
			{
				try
				{
					DgDaftarche.Row = -3;
				}
				catch { }
			}
		}

		public void savea()
		{
			this.ActiveControl = BindingNavigator1;
			SaveButton.Select();
			if (tab1.SelectedTabIndex == 0)
				SaveList();
			if (tab1.SelectedTabIndex == 1)
				SaveZarib();
		}

		private void SaveButton_Click(object sender, EventArgs e)
		{
            flagC = "0";
			savea();
		}
		public void SaveList()
		{
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				System.Data.DataTable dtda = new System.Data.DataTable();
				dtda = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
				if (dtda.Rows[0][0].ToString() == "False")
				{
					System.Data.DataTable dtcod = new System.Data.DataTable();
					dtcod = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ArzeshMamelat  where Id <> '" + TId.Text.Trim() + "'" +
						"  and  code_dy='" + ClsFunction.code_dy + "' and  Noe=N'" + Co1.SelectedIndex + "'" +
						"  and  DateAs>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'" +
						"  and  DateTa<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
					if (dtcod.Rows.Count > 0)
					{
						FarsiMessageBox.MsgBox.ShowMessage(0, "از این نوع ارزش معاملاتی در این سال موجود است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						return;
					}
				}
			}
			System.Data.DataTable dtv = new System.Data.DataTable();
			dtv = ClsFunction.FunQry(false, "select Id from Table_ER_ArzeshMamelat where  Id ='999999999'  ");
			if (dtv.Rows.Count > 0 && String.IsNullOrEmpty(TId.Text.Trim()))
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "کد بزرگتر از 9 رقم قابل ثبت نمی باشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else if (string.IsNullOrEmpty(TName.Text.Trim()) && Co1.SelectedIndex != 3)
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا مبلغ را وارد نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				TName.Focus();
			}
			else if (!ClsFunction.IsDate(textboxX_fensaroAll2.Text))
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else if (!ClsFunction.IsDate(textboxX_fensaroAll1.Text) & textboxX_fensaroAll1.Text.Trim() != "")
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else if (string.Compare(textboxX_fensaroAll2.Text, textboxX_fensaroAll1.Text) == 1 & textboxX_fensaroAll1.Text.Trim() != "")
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else
			{
				if (TId.Enabled == true)
				{
                    if (flagC == "0")
                    {
                        DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                        if (dr != DialogResult.Yes)
                        {
                            TName.Focus();
                            return;
                        }
                    }
					ClsFunction.FunQry(false, " insert into Table_ER_ArzeshMamelat(" +
						" Id,GrohRosta, Noe, Sharh,Mab,DateAs,DateTa," +
						" TAsArzMabar,TTaArzMabar,TZaArzMabar, TAsArzMabar2,TTaArzMabar2,TZaArzMabar2" +
						",code_dy)" +
						"values('" + ClsFunction.MaxIdBedomDeh("Table_ER_ArzeshMamelat", "", "") +
						"',N'" + comboBoxEx1.SelectedIndex +
						"',N'" + Co1.SelectedIndex + "'," +
						"N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) + "','" + ClsFunction.Val(TName.Text.Trim()) +
						"','" + textboxX_fensaroAll2.Text.Trim() + "','" + textboxX_fensaroAll1.Text.Trim() + "'," +
						"'" + ClsFunction.Val(TAsArzMabar.Text.Trim()) + "','" + ClsFunction.Val(TTaArzMabar.Text.Trim()) +
						"','" + ClsFunction.Val(TZaArzMabar.Text.Trim()) + "'," + "'" + ClsFunction.Val(TAsArzMabar2.Text.Trim()) +
						"','" + ClsFunction.Val(TTaArzMabar2.Text.Trim()) + "','" + ClsFunction.Val(TZaArzMabar2.Text.Trim()) +
						"','" + ClsFunction.code_dy + "')  ");
					Sharh_Save_DeleteArzesh();
					//***گزارش کارکرد

					ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ':' + Classfrm.dRemoteDate.Minute.ToString() + ':' + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteArzesh, "");
					Sharh_save_deleteArzesh = "";
					dgcount = 1;
				}

				if (TId.Enabled == false)
				{
					DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
					if (dr != DialogResult.Yes)
					{
						TName.Focus();
						return;
					}
					ClsFunction.FunQry(false, "update Table_ER_ArzeshMamelat set " +
						"TAsArzMabar2='" + ClsFunction.Val(TAsArzMabar2.Text.Trim()) + "',TTaArzMabar2='" + ClsFunction.Val(TTaArzMabar2.Text.Trim()) +
						"',TZaArzMabar2='" + ClsFunction.Val(TZaArzMabar2.Text.Trim()) + "'," +
						"TAsArzMabar='" + ClsFunction.Val(TAsArzMabar.Text.Trim()) + "',TTaArzMabar='" + ClsFunction.Val(TTaArzMabar.Text.Trim()) +
						"',TZaArzMabar='" + ClsFunction.Val(TZaArzMabar.Text.Trim()) + "'," +
						"GrohRosta=N'" + comboBoxEx1.SelectedIndex + "',Noe=N'" + Co1.SelectedIndex +
						"',Mab=N'" + ClsFunction.Val(TName.Text.Trim()) + "',Sharh=N'" + ClsFunction.toPersianSQL(TSharh.Text.Trim()) +
						"',DateAs=N'" + textboxX_fensaroAll2.Text.Trim() + "',DateTa=N'" + textboxX_fensaroAll1.Text.Trim() +
						"',Flag='0' where  code_dy='" + ClsFunction.code_dy + "'  and  Id = '" + TId.Text.Trim() + "' ");
					dgcount = 1;
				}
                if (flagC == "0")
                {
                    Resetarzesh();
                }
			}
		}

		public void SaveZarib()
		{
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				System.Data.DataTable dtda = new System.Data.DataTable();
				dtda = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
				if (dtda.Rows[0][0].ToString() == "False")
				{
					System.Data.DataTable dtcod = new System.Data.DataTable();
					dtcod = ClsFunction.FunQry(false, "select  Id FROM Table_ER_ZaribTadilSayer  where  Id <> '" + TIdD.Text.Trim() + "'" +
						"  and code_dy='" + ClsFunction.code_dy + "' and IdZ=N'" + CodeList + "'  and  NoeGroh=N'" + Co2.SelectedIndex + "'" +
						"  and  DateAs>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'" +
						"  and  DateTa<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
					if (dtcod.Rows.Count > 0)
					{
						FarsiMessageBox.MsgBox.ShowMessage(0, "از این نوع ارزش معاملاتی در این سال موجود است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						return;
					}
				}
			}
			if (ClsFunction.Val(TDarsad.Text.Trim()) == 0)
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا درصد را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else if (!ClsFunction.IsDate(TAzMetrajh.Text))
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ از) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else if (!ClsFunction.IsDate(TTaMetrajh.Text) & TTaMetrajh.Text.Trim() != "")
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا( تاریخ تا) را صحیح وارد نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else if (string.Compare(TAzMetrajh.Text, TTaMetrajh.Text) == 1 & TTaMetrajh.Text.Trim() != "")
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "تاریخ از) بزرگتر از (تاریخ تا) است)", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else
			{
                if (flagC == "0")
                {
                    DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    if (dr != DialogResult.Yes)
                    {
                        Co2.Focus();
                        return;
                    }
                }
				if (NewButton.Enabled == true)
				{
					ClsFunction.FunQry(false, " insert into Table_ER_ZaribTadilSayer(" +
						"  Id,IdZ, NoeGroh, Darsad, DateAs, DateTa, Shath,code_dy)" +
						"values('" + ClsFunction.MaxIdBedomDeh("Table_ER_ZaribTadilSayer", "", "  and IdZ='" + CodeList + "'") +
						"',N'" + CodeList + "','" + Co2.SelectedIndex.ToString() + "'," +
						"'" + ClsFunction.Val(TDarsad.Text.Trim()) + "','" + TAzMetrajh.Text + "','" + TTaMetrajh.Text + "'," +
						"N'" + ClsFunction.toPersianSQL(TSharhlist.Text.Trim()) + "','" + ClsFunction.code_dy + "')  ");
					Sharh_Save_DeleteDaftarche();
					//***گزارش کارکرد

					ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ':' + Classfrm.dRemoteDate.Minute.ToString() + ':' + Classfrm.dRemoteDate.Second, "ثبت", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
					Sharh_save_deleteDaftarche = "";
					dgcount = 1;
				}
				if (NewButton.Enabled == false)
				{
					ClsFunction.FunQry(false, "update Table_ER_ZaribTadilSayer set Shath=N'" + ClsFunction.toPersianSQL(TSharhlist.Text.Trim()) +
						"',DateAs='" + TAzMetrajh.Text.Trim() + "',DateTa='" + TTaMetrajh.Text.Trim() + "',Darsad='" + ClsFunction.Val(TDarsad.Text.Trim()) + "'" +
						", NoeGroh=" + Co2.SelectedIndex.ToString() + " where code_dy='" + ClsFunction.code_dy + "' and Id = '" + TIdD.Text.Trim() +
						"' and  IdZ='" + CodeList + "'  ");
					dgcount = 1;
				}

                if (flagC == "0")
                {
                    ResetDaftarche();
                }
			}
		}

		public void Sharh_Save_DeleteArzesh()
		{
			if (TName.Text.Trim() != "") Sharh_save_deleteArzesh = Sharh_save_deleteArzesh + "نام:" + TName.Text.Trim() + ",";
			if (TSharh.Text.Trim() != "") Sharh_save_deleteArzesh = Sharh_save_deleteArzesh + "شرح:" + TSharh.Text.Trim() + ",";
		}

		private void TId_TextChanged(object sender, EventArgs e)
		{
			dtr = ClsFunction.FunQry(false, "select * from Table_ER_ArzeshMamelat where  code_dy='" + ClsFunction.code_dy + "'  and  Id='" + TId.Text.Trim() + "' ");
			if (dtr.Rows.Count > 0)
			{
				TSharh.Text = dtr.Rows[0]["Sharh"].ToString();
				TName.Text = dtr.Rows[0]["Mab"].ToString();
				textboxX_fensaroAll2.Text = dtr.Rows[0]["DateAs"].ToString();
				textboxX_fensaroAll1.Text = dtr.Rows[0]["DateTa"].ToString();
				TId.Enabled = true;
				TName.Enabled = false;
				TSharh.Enabled = false;
				SaveButton.Enabled = false;
				EditButton.Enabled = true;
				Co1.SelectedIndex = Convert.ToInt16(dtr.Rows[0]["Noe"].ToString());
				comboBoxEx1.SelectedIndex = Convert.ToInt16(dtr.Rows[0]["GrohRosta"].ToString());
				TAsArzMabar.Text = dtr.Rows[0]["TAsArzMabar"].ToString();
				TTaArzMabar.Text = dtr.Rows[0]["TTaArzMabar"].ToString();
				TZaArzMabar.Text = dtr.Rows[0]["TZaArzMabar"].ToString();
				TAsArzMabar2.Text = dtr.Rows[0]["TAsArzMabar2"].ToString();
				TTaArzMabar2.Text = dtr.Rows[0]["TTaArzMabar2"].ToString();
				TZaArzMabar2.Text = dtr.Rows[0]["TZaArzMabar2"].ToString();
				Co1.Enabled = false;
				comboBoxEx1.Enabled = false;
				textboxX_fensaroAll2.Enabled = false;
				textboxX_fensaroAll1.Enabled = false;
				TAsArzMabar.Enabled = false;
				TTaArzMabar.Enabled = false;
				TZaArzMabar.Enabled = false;
				TAsArzMabar2.Enabled = false;
				TTaArzMabar2.Enabled = false;
				TZaArzMabar2.Enabled = false;
			}
			if (dtr.Rows.Count < 1)
			{
				Co1.Enabled = true;
				Co1.SelectedIndex = 0;
				TId.Enabled = true;
				comboBoxEx1.SelectedIndex = 0;
				comboBoxEx1.Enabled = true;
				if (ClsFunction.code_dy.Substring(0, 2) == "04")
				{
					System.Data.DataTable dtda = new System.Data.DataTable();
					dtda = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
					if (dtda.Rows[0][0].ToString() == "False")
					{
						textboxX_fensaroAll2.Enabled = false;
						textboxX_fensaroAll1.Enabled = false;
						textboxX_fensaroAll2.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
						if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30"))
							textboxX_fensaroAll1.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
						else
							textboxX_fensaroAll1.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
					}
					else
					{
						textboxX_fensaroAll2.Enabled = true;
						textboxX_fensaroAll1.Enabled = true;
						textboxX_fensaroAll2.Text = ""; textboxX_fensaroAll1.Text = "";
					}
				}
				else
				{
					textboxX_fensaroAll2.Clear();
					textboxX_fensaroAll1.Clear();
					textboxX_fensaroAll2.Enabled = true;
					textboxX_fensaroAll1.Enabled = true;
				}
				TName.Text = "";
				TSharh.Text = "";
				TAsArzMabar.Text = "";
				TTaArzMabar.Text = "";
				TZaArzMabar.Text = "";
				TAsArzMabar2.Text = "";
				TTaArzMabar2.Text = "";
				TZaArzMabar2.Text = "";
				TName.Enabled = true;
				TSharh.Enabled = true;
				SaveButton.Enabled = true;
				EditButton.Enabled = false;
				TAsArzMabar.Enabled = true;
				TTaArzMabar.Enabled = true;
				TZaArzMabar.Enabled = true;
				TAsArzMabar2.Enabled = true;
				TTaArzMabar2.Enabled = true;
				TZaArzMabar2.Enabled = true;
			}
		}

		private void EditButton_Click(object sender, EventArgs e)
		{
			if (tab1.SelectedTabIndex == 0)
			{
				EditList();
			}
			if (tab1.SelectedTabIndex == 1)
				EditZarib();
		}

		public void EditList()
		{
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				System.Data.DataTable dtda = new System.Data.DataTable();
				System.Data.DataTable dtfa = new System.Data.DataTable();
				dtda = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
				dtfa = ClsFunction.FunQry(false, "  select  Id  from Table_AR_MohasebeFardiParvane  where code_dy='" +
					ClsFunction.code_dy + "'  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'");
				System.Data.DataTable dtfardi = new System.Data.DataTable();
				dtfardi = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardi where code_dy='" + ClsFunction.code_dy + "'  and Noe ='" + Co1.SelectedIndex + "'  and  DateAvarez>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  DateAvarez<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
				if (dtda.Rows[0][0].ToString() == "False")
				{
					if (dtfa.Rows.Count != 0)
					{
						FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						return;
					}
					if (dtfardi.Rows.Count != 0)
					{
						FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						return;
					}
				}
			}
			System.Data.DataTable dt = new System.Data.DataTable();
			dt = ClsFunction.FunQry(false, "select * from Table_ER_ArzeshMamelat where   code_dy='" + ClsFunction.code_dy + "'  and Id='" + TId.Text.Trim() + "' and Flag = '1' ");
			if (dt.Rows.Count > 0)
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else
			{
				DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				if (dr != DialogResult.Yes)
				{
					TName.Focus();
				}
				else
				{
					ClsFunction.FunQry(false, "update Table_ER_ArzeshMamelat set Flag='1' where code_dy='" + ClsFunction.code_dy + "'  and  Id='" + TId.Text.Trim() + "' ");
					TId.Enabled = false;
					TName.Enabled = true;
					TSharh.Enabled = true;
					NewButton.Enabled = false;
					SaveButton.Enabled = true;
					DeleteButton.Enabled = true;
					EditButton.Enabled = false;
					Dg.Enabled = false;
					tab1.Tabs[1].Visible = false;
					comboBoxEx1.Enabled = true;
					Co1.Enabled = true;
					TAsArzMabar.Enabled = true;
					TTaArzMabar.Enabled = true;
					TZaArzMabar.Enabled = true;
					TAsArzMabar2.Enabled = true;
					TTaArzMabar2.Enabled = true;
					TZaArzMabar2.Enabled = true;
					comboBoxEx1.Focus();
				}
			}
		}

		public void EditZarib()
		{
			if (ClsFunction.code_dy.Substring(0, 2) == "04")
			{
				System.Data.DataTable dtda = new System.Data.DataTable();
				System.Data.DataTable dtfa = new System.Data.DataTable();
				dtda = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
				dtfa = ClsFunction.FunQry(false, "  select  Id  from Table_AR_MohasebeFardiParvane  where code_dy='" + ClsFunction.code_dy + "'  and  TDate2>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  TDate2<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30'");
				System.Data.DataTable dtfardi = new System.Data.DataTable();
				dtfardi = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardi where code_dy='" + ClsFunction.code_dy + "'  and NoeSayer ='" + Co2.SelectedIndex + "'  and  DateAvarez>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  DateAvarez<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
				if (dtda.Rows[0][0].ToString() == "False")
				{
					if (dtfa.Rows.Count != 0)
					{
						FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						return;
					}
					if (dtfardi.Rows.Count != 0)
					{
						FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						return;
					}
				}
			}
			System.Data.DataTable dt = new System.Data.DataTable();
			dt = ClsFunction.FunQry(false, "select * from Table_ER_ZaribTadilSayer where code_dy='" + ClsFunction.code_dy + "' and Id='" + TIdD.Text.Trim() + "' and Flag = '1' and IdZ='" + CodeList + "' ");
			if (dt.Rows.Count > 0)
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر توسط کاربر دیگری باز شده است ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else
			{
				if (ClsFunction.code_dy.Substring(0, 2) == "04")
				{
					System.Data.DataTable dtda = new System.Data.DataTable();
					System.Data.DataTable dtfa = new System.Data.DataTable();
					dtda = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
					System.Data.DataTable dtfardi = new System.Data.DataTable();
					dtfardi = ClsFunction.FunQry(false, "select Id from Table_AR_MohasebeFardi where code_dy='" + ClsFunction.code_dy + "'  and NoeSayer ='" + Co2.SelectedIndex + "'  and  DateAvarez>='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01'  and  DateAvarez<='" + Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30' ");
					if (dtda.Rows[0][0].ToString() == "False")
					{
						if (dtfardi.Rows.Count != 0)
						{
							FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات استفاده شده است امکان ویرایش را ندارید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
							return;
						}
					}
				}
				DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید کد مورد نظر اصلاح شود؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				if (dr != DialogResult.Yes)
				{
					TName.Focus();
				}
				else
				{
					ClsFunction.FunQry(false, "update Table_ER_ZaribTadilSayer set Flag='1' where code_dy='" + ClsFunction.code_dy + "' and Id='" + TIdD.Text.Trim() + "' and IdZ='" + CodeList + "' ");
					TTaMetrajh.Enabled = true;
					TDarsad.Enabled = true;
					TSharhlist.Enabled = true;
					NewButton.Enabled = false;
					SaveButton.Enabled = true;
					DeleteButton.Enabled = true;
					EditButton.Enabled = false;
					DgDaftarche.Enabled = false;
					tab1.Tabs[0].Visible = false;
					Co2.Enabled = true;
					TDarsad.Enabled = true;
					TSharhlist.Enabled = true;
					Co2.Focus();
				}
			}
		}

		private void DeleteButton_Click(object sender, EventArgs e)
		{
			if (tab1.SelectedTabIndex == 0) DeleteList();
			if (tab1.SelectedTabIndex == 1) DeleteDaftarche();
		}

		public void DeleteDaftarche()
		{
			System.Data.DataTable dt = new System.Data.DataTable();
			dt = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Arse where code_dy='" + ClsFunction.code_dy + "' and CodeZaribHa='" + CodeList + "' ");
			if (dt.Rows.Count > 0)
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر در فرم های دیگر استفاده شده است و قابل حذف نمی باشد ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else
			{
				DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				if (dr != DialogResult.Yes)
				{
					Co2.Focus();
				}
				else
				{
					ClsFunction.FunQry(false, "delete from Table_ER_ZaribTadilSayer  where code_dy='" + ClsFunction.code_dy + "'" +
						" and Id='" + TIdD.Text.Trim() + "' and IdZ='" + CodeList + "' ");
					System.Data.DataTable dtcod = new System.Data.DataTable();
					dtcod = ClsFunction.FunQry(false, "select Id from Table_ER_ZaribTadilSayer where code_dy='" + ClsFunction.code_dy +
						"' and IdZ='" + CodeList + "'  ");
					if (dtcod.Rows.Count == 0)
					{
						ClsFunction.FunQry(false, " update Table_ER_ArzeshMamelat set  Khosusiat='0' where code_dy='" + ClsFunction.code_dy +
							"'  and Id='" + CodeList + "' ");
					}
					Sharh_Save_DeleteDaftarche();
					//***گزارش کارکرد

					ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ':' + Classfrm.dRemoteDate.Minute.ToString() + ':' + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteDaftarche, "");
					Sharh_save_deleteDaftarche = "";
					dgcount = 0;
					ResetDaftarche();
				}
			}
		}

		public void DeleteList()
		{
			System.Data.DataTable dt = new System.Data.DataTable();
			System.Data.DataTable dt2 = new System.Data.DataTable();
			dt2 = ClsFunction.FunQry(false, "select Id from Table_AR_Am_Arse where code_dy='" + ClsFunction.code_dy + "' and CodeZaribHa='" + TId.Text.Trim() + "' ");
			if (dt2.Rows.Count > 0)
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "کد " + TId.Text.Trim() + " در فرم های دیگر استفاده شده است و قابل حذف نمی باشد ", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
			}
			else
			{
				DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, " آیا می خواهید کد مورد نظر حذف شود؟ ", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				if (dr != DialogResult.Yes)
				{
					TName.Focus();
				}
				else
				{
					ClsFunction.FunQry(false, "delete from Table_ER_ArzeshMamelat  where code_dy='" + ClsFunction.code_dy + "'  and  Id='" + TId.Text.Trim() + "' ");
					Sharh_Save_DeleteArzesh();
					ClsFunction.Amalkard(ClsFunction.IdKarbar, ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString()), Classfrm.dRemoteDate.Hour.ToString() + ':' + Classfrm.dRemoteDate.Minute.ToString() + ':' + Classfrm.dRemoteDate.Second, "حذف", "دهیاری", this.Text.Trim(), Sharh_save_deleteArzesh, "");
					Sharh_save_deleteArzesh = "";
					dgcount = 0;
					Resetarzesh();
				}
			}
		}

		private void Dg_MouseDown(object sender, MouseEventArgs e)
		{
			try
			{
				TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
			}
			catch { }
		}

		private void Dg_KeyUp(object sender, KeyEventArgs e)
		{
			try
			{
				TId.Text = Dg.CurrentRow.Cells[0].Value.ToString();
			}
			catch { }
		}

		public void Sharh_Save_DeleteDaftarche()
		{
			if (TAzMetrajh.Text.Trim() != "") Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "از متراژ:" + TAzMetrajh.Text.Trim() + ",";
			if (TTaMetrajh.Text.Trim() != "") Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "تا متراژ:" + TTaMetrajh.Text.Trim() + ",";
			if (TDarsad.Text.Trim() != "") Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "درصد:" + TDarsad.Text.Trim() + ",";
			if (TSharhlist.Text.Trim() != "") Sharh_save_deleteDaftarche = Sharh_save_deleteDaftarche + "شرح:" + TSharhlist.Text.Trim() + ",";
		}

		private void DgDaftarche_KeyUp(object sender, KeyEventArgs e)
		{
			try
			{
				TIdD.Text = DgDaftarche.CurrentRow.Cells[0].Value.ToString();
			}
			catch { }
		}

		private void DgDaftarche_MouseDown(object sender, MouseEventArgs e)
		{
			try
			{
				TIdD.Text = DgDaftarche.CurrentRow.Cells[0].Value.ToString();
			}
			catch { }
		}

		private void TIdD_TextChanged(object sender, EventArgs e)
		{
			dtr2 = ClsFunction.FunQry(false, "select * from Table_ER_ZaribTadilSayer where code_dy='" + ClsFunction.code_dy + "' and Id='" + TIdD.Text.Trim() + "' and IdZ='" + CodeList + "' ");
			if (dtr2.Rows.Count > 0)
			{
				Co2.SelectedIndex = Convert.ToInt16(dtr2.Rows[0]["NoeGroh"].ToString());
				TAzMetrajh.Text = dtr2.Rows[0]["DateAs"].ToString();
				TTaMetrajh.Text = dtr2.Rows[0]["DateTa"].ToString();
				TDarsad.Text = dtr2.Rows[0]["Darsad"].ToString();
				TSharhlist.Text = dtr2.Rows[0]["Shath"].ToString();
				TTaMetrajh.Enabled = false;
				TDarsad.Enabled = false;
				TSharhlist.Enabled = false;
				SaveButton.Enabled = false;
				EditButton.Enabled = true;
				Co2.Enabled = false;
				TDarsad.Enabled = false;
				TAzMetrajh.Enabled = false;
				TTaMetrajh.Enabled = false;
				TSharhlist.Enabled = false;
			}
			if (dtr2.Rows.Count < 1)
			{
				Co2.SelectedIndex = 0;
				TAzMetrajh.Text = "";
				TTaMetrajh.Text = "";
				TDarsad.Text = "";
				TSharhlist.Text = "";
				TAzMetrajh.Enabled = true;
				TTaMetrajh.Enabled = true;
				TDarsad.Enabled = true;
				TSharhlist.Enabled = true;
				SaveButton.Enabled = true;
				EditButton.Enabled = false;
				Co2.Enabled = true;
				TDarsad.Enabled = true;
				TSharhlist.Enabled = true;
				if (ClsFunction.code_dy.Substring(0, 2) == "04")
				{
					System.Data.DataTable dtda = new System.Data.DataTable();
					dtda = ClsFunction.FunQry(false, " SELECT ZaribFlag From Table_Setting  ");
					if (dtda.Rows[0][0].ToString() == "False")
					{
						TAzMetrajh.Enabled = false;
						TTaMetrajh.Enabled = false;
						TAzMetrajh.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/01/01";
						if (ClsFunction.IsDate(Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30"))
							TTaMetrajh.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/30";
						else
							TTaMetrajh.Text = Fensaro.set_data.date_roze.Substring(0, 4) + "/12/29";
					}
				}
			}
		}

		private void tab1_SelectedTabChanged(object sender, DevComponents.DotNetBar.TabStripTabChangedEventArgs e)
		{
			if (tab1.SelectedTabIndex == 0)
			{
				CodeList = 0;
				TitleLabel.Text = "";
				try
				{
					DgDaftarche.DataSource = null;
				}
				catch { }
				Resetarzesh();

			}
			if (tab1.SelectedTabIndex == 1 & CodeList != 0)
			{
				lengh = TName.Text.Length;
				if (lengh > 50)
					TitleLabel.Text = "نام :" + TName.Text.Trim().Substring(0, Math.Min(50, TName.Text.Trim().Length));
				else
				{
					TitleLabel.Text = "نام :" + TName.Text.Trim();
				}

			}
			ResetDaftarche();
		}

		private void Frm_AR_Am_Arse_Darsad_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == System.Windows.Forms.Keys.Escape)
			{
				Close();
				try
				{
					if (!Visible)
					{
						Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[Text.Trim()]);
						Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == Text.Trim());

					}
				}
				catch { }
			}
			if (e.KeyCode == System.Windows.Forms.Keys.F2)
			{
				if (NewButton.Enabled == true)
				{
					dgcount = 0;
					if (tab1.SelectedTabIndex == 0) Resetarzesh();
					if (tab1.SelectedTabIndex == 1) ResetDaftarche();
				}
				else { return; }
			}
			if (e.KeyCode == System.Windows.Forms.Keys.F8)
			{
				if (EditButton.Enabled == true)
				{
					if (tab1.SelectedTabIndex == 0) EditList();
					if (tab1.SelectedTabIndex == 1) EditZarib();
				}
				else { return; }
			}
			if (e.KeyCode == System.Windows.Forms.Keys.F4)
			{
				if (SaveButton.Enabled == true)
				{
					this.ActiveControl = BindingNavigator1;
					SaveButton.Select();
					if (tab1.SelectedTabIndex == 0) SaveList();
					if (tab1.SelectedTabIndex == 1) SaveZarib();
				}
				else { return; }
			}
			if (e.KeyCode == System.Windows.Forms.Keys.F5)
			{
				if (DeleteButton.Enabled == true)
				{
					if (tab1.SelectedTabIndex == 0) DeleteList();
					if (tab1.SelectedTabIndex == 1) DeleteDaftarche();
				}
				else { return; }
			}
		}

		private void Frm_AR_Am_Arse_Darsad_FormClosing(object sender, FormClosingEventArgs e)
		{
			if (!tab1.Tabs[0].Visible || !tab1.Tabs[1].Visible)
			{
				FarsiMessageBox.MsgBox.ShowMessage(0, "کد مورد نظر ثبت نشده است", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
				e.Cancel = true;
			}
			else
			{
				if (tab1.SelectedTabIndex == 0 & tab1.Tabs[1].Visible == true && SaveButton.Enabled == true)
				{
					if (TName.Text.Trim() != "")
					{
						DialogResult dr = FarsiMessageBox.MsgBox.ShowMessage(0, "اطلاعات جدید را ثبت نکرده اید آیا می خواهید از فرم خارج شوید؟", "پیغام", "تایید", "انصراف", "انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
						if (dr != DialogResult.Yes)
						{
							e.Cancel = true;
							return;
						}
					}
				}
				try
				{
					for (int i = 0; i < Dg.RootTable.Columns.Count; i++)
						Dg.FilterRow.Cells[i].Value = null;
					Dg.RootTable.FilterCondition = null;
				}
				catch { }
				try
				{
					for (int i = 0; i <= DgDaftarche.RootTable.Columns.Count - 1; i++)
						DgDaftarche.FilterRow.Cells[i].Value = null;
					DgDaftarche.RootTable.FilterCondition = null;
				}
				catch { }
				dgcount = 0;
				Resetarzesh();
				ResetDaftarche();
				if (Classfrm.SFrm_ER_F1_ZaribArazi.Visible == true)
				{
					Classfrm.SFrm_ER_F1_ZaribArazi.DgShow();
				}
				e.Cancel = true;
				this.Hide();
			}
		}

		private void TDarsad_KeyPress(object sender, KeyPressEventArgs e)
		{
			if (Regex.IsMatch(TDarsad.Text.ToString(), @"\.\d\d") && Convert.ToChar(e.KeyChar) != 8)
			{ e.Handled = true; } if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && (e.KeyChar != '.') && Convert.ToChar(e.KeyChar) != 8)
			{
				e.Handled = true;
			}
			if (e.KeyChar == '.' && (sender as TextBox).Text.IndexOf('.') > -1)
			{
				e.Handled = true;
			}
		}

		private void NewButton_Click(object sender, EventArgs e)
		{
			if (tab1.SelectedTabIndex == 0) Resetarzesh();
			if (tab1.SelectedTabIndex == 1) ResetDaftarche();
		}

		private void TDarsad_Leave(object sender, EventArgs e)
		{
			if (TDarsad.Text.Trim() != "")
			{
				int Tlength = TDarsad.Text.Trim().Count();
				if (Tlength == 1)
				{
					if (TDarsad.Text.Trim().Contains(".") == true)
					{
						TDarsad.Text = "";
					}
				}
				if (Tlength == 4)
				{
					if (TDarsad.Text.Trim().Contains(".") == false)
					{
						TDarsad.Text = TDarsad.Text.Substring(0, 1) + TDarsad.Text.Substring(1, 1) + TDarsad.Text.Substring(2, 1) + "." + TDarsad.Text.Substring(3, 1);
					}
				}
				if (Tlength == 5)
				{
					if (TDarsad.Text.Trim().Contains(".") == false)
					{
						TDarsad.Text = TDarsad.Text.Substring(0, 1) + TDarsad.Text.Substring(1, 1) + TDarsad.Text.Substring(2, 1) + "." + TDarsad.Text.Substring(3, 1) + TDarsad.Text.Substring(4, 1);
					}
				}
				if (Tlength == 6)
				{
					if (TDarsad.Text.Trim().Contains(".") == false)
					{
						TDarsad.Text = TDarsad.Text.Substring(0, 1) + TDarsad.Text.Substring(1, 1) + TDarsad.Text.Substring(2, 1) + "." + TDarsad.Text.Substring(3, 1) + TDarsad.Text.Substring(4, 1);
					}
					if (TDarsad.Text.Trim().Contains(".") == true && TDarsad.Text.Substring(4, 1) == ".")
					{
						TDarsad.Text = TDarsad.Text.Substring(0, 1) + TDarsad.Text.Substring(1, 1) + TDarsad.Text.Substring(2, 1) + "." + TDarsad.Text.Substring(3, 1) + TDarsad.Text.Substring(5, 1);
					}
				}
			}
		}

		private void Frm_AR_Am_Arse_Darsad_VisibleChanged(object sender, EventArgs e)
		{
			TName.Focus();
			try
			{
				ChSal.Checked = true;
			}
			catch { }
		}

		private void TSharh_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == System.Windows.Forms.Keys.Enter || e.KeyCode == System.Windows.Forms.Keys.Down)
				this.ActiveControl = (System.Windows.Forms.BindingNavigator)BindingNavigator1;
		}

		private void TSharhlist_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == System.Windows.Forms.Keys.Enter || e.KeyCode == System.Windows.Forms.Keys.Down)
				this.ActiveControl = (System.Windows.Forms.BindingNavigator)BindingNavigator1;
		}

		private void ExportExcelButton_Click(object sender, EventArgs e)
		{
			string filePath = string.Empty;
			SaveFileDialog saveFileDialog = new SaveFileDialog();
			saveFileDialog.Filter = "Excel files |*.xlsx";
			saveFileDialog.FilterIndex = 2;
			saveFileDialog.RestoreDirectory = true;
			saveFileDialog.FileName = this.Text;
			if (saveFileDialog.ShowDialog() == DialogResult.OK)
			{
				filePath = saveFileDialog.FileName;

				try
				{
					string excelFileName = filePath;
					if (tab1.SelectedTabIndex == 0) CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(Dg, ""), excelFileName);
					if (tab1.SelectedTabIndex == 1) CreateExcelFile.CreateExcelDocument(ClsFunction.GetDataSetFromJanusGridEx(DgDaftarche, ""), excelFileName);
				}
				catch (Exception)
				{

					return;
				}
				try
				{
					System.Data.DataTable dtEx = new System.Data.DataTable();
					dtEx = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");
					if (dtEx.Rows.Count > 0)
					{
						Process.Start(filePath);
					}

				}
				catch { }


			}

		}
		private void tabControl2_Click(object sender, EventArgs e)
		{

		}

		private void DgDaftarche_FormattingRow(object sender, RowLoadEventArgs e)
		{

		}


		private void TTaMetrajh_TextChanged(object sender, EventArgs e)
		{
		}

		private void Co2_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == System.Windows.Forms.Keys.Enter)
				TDarsad.Focus();
		}

		private void TAzMetrajh_KeyDown(object sender, KeyEventArgs e)
		{

		}

		private void TDarsad_KeyDown(object sender, KeyEventArgs e)
		{

		}

		private void TTaMetrajh_KeyDown(object sender, KeyEventArgs e)
		{

		}

		private void comboBoxEx1_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == System.Windows.Forms.Keys.Enter)
				Co1.Focus();
		}

		private void Co1_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == System.Windows.Forms.Keys.Enter)
				TName.Focus();
		}

		private void Co1_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Co1.SelectedIndex == 3)
			{
				labelX15.Visible = false;
				TName.Visible = false;
				labelX13.Visible = false;
			}
			else
			{
				labelX15.Visible = true;
				TName.Visible = true;
				labelX13.Visible = true;
			}
		}

		private void ChSal_CheckedChanged(object sender, EventArgs e)
		{
			try
			{
				if (tab1.SelectedTabIndex == 0) DgshowArzesh();
				else dgshowDaftarche();
			}
			catch { }
		}

		private void TName_TextChanged(object sender, EventArgs e)
		{
			try
			{
				if (TName.Text.Length > 3)
				{
					TName.Text = ClsFunction.Val(TName.Text).ToString("N0");
					TName.SelectionStart = TName.Text.Length;
				}
			}
			catch { }
		}

		private void tabControlPanel3_Click(object sender, EventArgs e)
		{

		}

		private void TZaArzMabar_KeyPress(object sender, KeyPressEventArgs e)
		{
			bool islongdecimal = Regex.IsMatch(TZaArzMabar.Text.ToString(), @"\.\d\d");
			if (islongdecimal && Convert.ToChar(e.KeyChar) != 8 && e.KeyChar != '-')
			{ e.Handled = true; }
			if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && e.KeyChar != '-' && (e.KeyChar != '.') && Convert.ToChar(e.KeyChar) != 8)
			{
				e.Handled = true;
			}
			if (e.KeyChar == '.' && (sender as TextBox).Text.IndexOf('.') > -1)
			{
				e.Handled = true;
			}

			if (ClsFunction.Val(TZaArzMabar.Text.Remove(TZaArzMabar.SelectionStart, TZaArzMabar.SelectionLength).Insert(TZaArzMabar.SelectionStart, e.KeyChar.ToString()).Trim()) > 100)
				e.Handled = true;

			if (TZaArzMabar.SelectedText.Length == TZaArzMabar.Text.Length && char.IsDigit(e.KeyChar))
			{
				e.Handled = true;
				TZaArzMabar.Text = e.KeyChar.ToString();
				TZaArzMabar.SelectionStart = TZaArzMabar.Text.Length;
			}
		}

		private void TZaArzMabar2_KeyPress(object sender, KeyPressEventArgs e)
		{
			bool islongdecimal = Regex.IsMatch(TZaArzMabar2.Text.ToString(), @"\.\d\d");
			if (islongdecimal && Convert.ToChar(e.KeyChar) != 8 && e.KeyChar != '-')
			{ e.Handled = true; }
			if (!char.IsControl(e.KeyChar) && !char.IsDigit(e.KeyChar) && e.KeyChar != '-' && (e.KeyChar != '.') && Convert.ToChar(e.KeyChar) != 8)
			{
				e.Handled = true;
			}
			if (e.KeyChar == '.' && (sender as TextBox).Text.IndexOf('.') > -1)
			{
				e.Handled = true;
			}
			if (ClsFunction.Val(TZaArzMabar2.Text.Remove(TZaArzMabar2.SelectionStart, TZaArzMabar2.SelectionLength).Insert(TZaArzMabar2.SelectionStart, e.KeyChar.ToString()).Trim()) > 100)
				e.Handled = true;

			if (TZaArzMabar2.SelectedText.Length == TZaArzMabar2.Text.Length && char.IsDigit(e.KeyChar))
			{
				e.Handled = true;
				TZaArzMabar2.Text = e.KeyChar.ToString();
				TZaArzMabar2.SelectionStart = TZaArzMabar2.Text.Length;
			}
		}

		private void ButtonX5_Click(object sender, EventArgs e)
		{
			calriro.set_narmafzar.NoeMali = 3;
			calriro.set_data.NoeBarname = "Dehyari";
			calriro.set_data.Lode();
			NewButton_Click(null, null);
		}

		private void TDeh_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == System.Windows.Forms.Keys.F1)
			{
				calriro.set_narmafzar.NoeMali = 3;
				calriro.set_data.NoeBarname = "Dehyari";
				calriro.set_data.Lode();
				NewButton_Click(null, null);
			}
		}

		private void toolStripButton1_Click(object sender, EventArgs e)
		{
            flagC = "1";
			Classfrm.SFrm_Ar_Code_dy.Noefrm = "Arse";
			if (tab1.SelectedTabIndex == 0)
			{
				if (TId.Text.Trim() == "")
				{
					FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
					return;
				}
				else
					Classfrm.SFrm_Ar_Code_dy.ShowDialog();
			}
			if (tab1.SelectedTabIndex == 1)
			{
				if (TIdD.Text.Trim() == "")
				{
					FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
					return;
				}
				else
				{
					Classfrm.SFrm_Ar_Code_dy.ShowDialog();
				}
			}
		}
	}
}
