namespace Bravara
{
	partial class Frm_parvaneForm1
	{
		private System.ComponentModel.IContainer components = null;

		protected override void Dispose(bool disposing)
		{
			if (disposing && components != null)
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void InitializeComponent()
		{
			this.components = new System.ComponentModel.Container();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_parvaneForm1));
			Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
			this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
			this.ButtonX5 = new DevComponents.DotNetBar.ButtonX();
			this.TDeh = new fensaro.TextboxX_fensaroAll();
			this.LDeh = new DevComponents.DotNetBar.LabelX();
			this.labelX2 = new DevComponents.DotNetBar.LabelX();
			this.comboBox1 = new System.Windows.Forms.ComboBox();
			this.Dg = new Janus.Windows.GridEX.GridEX();
			this.tabControl1 = new DevComponents.DotNetBar.TabControl();
			this.tabControlPanel1 = new DevComponents.DotNetBar.TabControlPanel();
			this.labelX6 = new DevComponents.DotNetBar.LabelX();
			this.TCodeMeli = new fensaro.TextboxX_fensaroAll();
			this.TFamili = new fensaro.TextboxX_fensaroAll();
			this.buttonX2 = new DevComponents.DotNetBar.ButtonX();
			this.buttonX1 = new DevComponents.DotNetBar.ButtonX();
			this.BtnMohasebe = new DevComponents.DotNetBar.ButtonX();
			this.labelX5 = new DevComponents.DotNetBar.LabelX();
			this.TDate = new fensaro.TextboxX_fensaroAll();
			this.TSharh = new fensaro.TextboxX_fensaroAll();
			this.labelX1 = new DevComponents.DotNetBar.LabelX();
			this.TName = new fensaro.TextboxX_fensaroAll();
			this.labelX3 = new DevComponents.DotNetBar.LabelX();
			this.TId = new fensaro.TextboxX_fensaroAll();
			this.labelX4 = new DevComponents.DotNetBar.LabelX();
			this.tabItem1 = new DevComponents.DotNetBar.TabItem(this.components);
			this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
			this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
			this.SaveToolStripButton = new System.Windows.Forms.ToolStripButton();
			this.EditButton = new System.Windows.Forms.ToolStripButton();
			this.DeleteButton = new System.Windows.Forms.ToolStripButton();
			this.NewButton = new System.Windows.Forms.ToolStripButton();
			this.ExportExcelButton = new System.Windows.Forms.ToolStripButton();
			this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
			this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
			this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
			this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
			this.PanelEx1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.tabControl1)).BeginInit();
			this.tabControl1.SuspendLayout();
			this.tabControlPanel1.SuspendLayout();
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
			this.PanelEx1.Controls.Add(this.labelX2);
			this.PanelEx1.Controls.Add(this.comboBox1);
			this.PanelEx1.Controls.Add(this.Dg);
			this.PanelEx1.Controls.Add(this.tabControl1);
			this.PanelEx1.Controls.Add(this.BindingNavigator1);
			this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.PanelEx1.Location = new System.Drawing.Point(0, 0);
			this.PanelEx1.Name = "PanelEx1";
			this.PanelEx1.Size = new System.Drawing.Size(1020, 650);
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
			this.ButtonX5.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
			this.ButtonX5.Image = ((System.Drawing.Image)(resources.GetObject("ButtonX5.Image")));
			this.ButtonX5.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top;
			this.ButtonX5.ImeMode = System.Windows.Forms.ImeMode.NoControl;
			this.ButtonX5.Location = new System.Drawing.Point(530, 3);
			this.ButtonX5.Name = "ButtonX5";
			this.ButtonX5.Size = new System.Drawing.Size(22, 19);
			this.ButtonX5.TabIndex = 253;
			this.ButtonX5.Tooltip = "انتخاب دهیاری";
			this.ButtonX5.Click += new System.EventHandler(this.ButtonX5_Click);
			// 
			// TDeh
			// 
			this.TDeh.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.TDeh.BackColor = System.Drawing.Color.White;
			this.TDeh.Border.Class = "TextBoxBorder";
			this.TDeh.Location = new System.Drawing.Point(555, 3);
			this.TDeh.MaxLength = 200;
			this.TDeh.Name = "TDeh";
			this.TDeh.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TDeh.ReadOnly = true;
			this.TDeh.ShortcutsEnabled = false;
			this.TDeh.Size = new System.Drawing.Size(417, 20);
			this.TDeh.TabIndex = 252;
			this.TDeh.TypeAll = fensaro.TypeAll.Matni;
			this.TDeh.WatermarkText = "انتخاب با F1";
			this.TDeh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TDeh_KeyDown);
			// 
			// LDeh
			// 
			this.LDeh.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.LDeh.AutoSize = true;
			this.LDeh.BackColor = System.Drawing.Color.Transparent;
			this.LDeh.Location = new System.Drawing.Point(978, 4);
			this.LDeh.Name = "LDeh";
			this.LDeh.Size = new System.Drawing.Size(35, 15);
			this.LDeh.TabIndex = 251;
			this.LDeh.Text = "دهیاری";
			// 
			// labelX2
			// 
			this.labelX2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.labelX2.AutoSize = true;
			this.labelX2.BackColor = System.Drawing.Color.Transparent;
			this.labelX2.Location = new System.Drawing.Point(981, 30);
			this.labelX2.Margin = new System.Windows.Forms.Padding(0);
			this.labelX2.Name = "labelX2";
			this.labelX2.Size = new System.Drawing.Size(33, 15);
			this.labelX2.TabIndex = 187;
			this.labelX2.Text = "نام فرم";
			// 
			// comboBox1
			// 
			this.comboBox1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
			this.comboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
			this.comboBox1.FormattingEnabled = true;
			this.comboBox1.Location = new System.Drawing.Point(403, 28);
			this.comboBox1.Name = "comboBox1";
			this.comboBox1.Size = new System.Drawing.Size(572, 21);
			this.comboBox1.TabIndex = 1;
			this.comboBox1.SelectedIndexChanged += new System.EventHandler(this.comboBox1_SelectedIndexChanged);
			// 
			// Dg
			// 
			this.Dg.AlternatingColors = true;
			this.Dg.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
			this.Dg.BackColor = System.Drawing.Color.WhiteSmoke;
			this.Dg.DefaultFilterRowComparison = Janus.Windows.GridEX.FilterConditionOperator.Contains;
			Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
			this.Dg.DesignTimeLayout = Dg_DesignTimeLayout;
			this.Dg.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
			this.Dg.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
			this.Dg.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
			this.Dg.Font = new System.Drawing.Font("Tahoma", 8.25F);
			this.Dg.GroupByBoxVisible = false;
			this.Dg.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
			this.Dg.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
			this.Dg.Location = new System.Drawing.Point(0, 52);
			this.Dg.Margin = new System.Windows.Forms.Padding(0);
			this.Dg.Name = "Dg";
			this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
			this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
			this.Dg.ScrollBarWidth = 17;
			this.Dg.Size = new System.Drawing.Size(1020, 485);
			this.Dg.TabIndex = 176;
			this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
			this.Dg.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Dg_MouseDown);
			this.Dg.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyUp);
			this.Dg.Click += new System.EventHandler(this.Dg_Click);
			// 
			// tabControl1
			// 
			this.tabControl1.BackColor = System.Drawing.Color.Transparent;
			this.tabControl1.CanReorderTabs = false;
			this.tabControl1.Controls.Add(this.tabControlPanel1);
			this.tabControl1.Dock = System.Windows.Forms.DockStyle.Bottom;
			this.tabControl1.Location = new System.Drawing.Point(0, 537);
			this.tabControl1.Name = "tabControl1";
			this.tabControl1.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
			this.tabControl1.SelectedTabIndex = 0;
			this.tabControl1.Size = new System.Drawing.Size(1020, 113);
			this.tabControl1.TabIndex = 185;
			this.tabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
			this.tabControl1.Tabs.Add(this.tabItem1);
			this.tabControl1.TabsVisible = false;
			this.tabControl1.Text = "مشخصات مکان خصوصی";
			// 
			// tabControlPanel1
			// 
			this.tabControlPanel1.Controls.Add(this.labelX6);
			this.tabControlPanel1.Controls.Add(this.TCodeMeli);
			this.tabControlPanel1.Controls.Add(this.TFamili);
			this.tabControlPanel1.Controls.Add(this.buttonX2);
			this.tabControlPanel1.Controls.Add(this.buttonX1);
			this.tabControlPanel1.Controls.Add(this.BtnMohasebe);
			this.tabControlPanel1.Controls.Add(this.labelX5);
			this.tabControlPanel1.Controls.Add(this.TDate);
			this.tabControlPanel1.Controls.Add(this.TSharh);
			this.tabControlPanel1.Controls.Add(this.labelX1);
			this.tabControlPanel1.Controls.Add(this.TName);
			this.tabControlPanel1.Controls.Add(this.labelX3);
			this.tabControlPanel1.Controls.Add(this.TId);
			this.tabControlPanel1.Controls.Add(this.labelX4);
			this.tabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.tabControlPanel1.Location = new System.Drawing.Point(0, 26);
			this.tabControlPanel1.Name = "tabControlPanel1";
			this.tabControlPanel1.Padding = new System.Windows.Forms.Padding(1);
			this.tabControlPanel1.Size = new System.Drawing.Size(1020, 87);
			this.tabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
			this.tabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
			this.tabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
			this.tabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
			this.tabControlPanel1.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) | DevComponents.DotNetBar.eBorderSide.Bottom)));
			this.tabControlPanel1.Style.GradientAngle = 90;
			this.tabControlPanel1.TabIndex = 1;
			this.tabControlPanel1.TabItem = this.tabItem1;
			// 
			// labelX6
			// 
			this.labelX6.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX6.AutoSize = true;
			this.labelX6.BackColor = System.Drawing.Color.Transparent;
			this.labelX6.Location = new System.Drawing.Point(978, 33);
			this.labelX6.Margin = new System.Windows.Forms.Padding(0);
			this.labelX6.Name = "labelX6";
			this.labelX6.Size = new System.Drawing.Size(37, 15);
			this.labelX6.TabIndex = 56;
			this.labelX6.Text = "کد ملی";
			// 
			// TCodeMeli
			// 
			this.TCodeMeli.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TCodeMeli.BackColor = System.Drawing.Color.White;
			this.TCodeMeli.Border.Class = "TextBoxBorder";
			this.TCodeMeli.Enabled = false;
			this.TCodeMeli.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TCodeMeli.Location = new System.Drawing.Point(839, 32);
			this.TCodeMeli.Margin = new System.Windows.Forms.Padding(0);
			this.TCodeMeli.MaxLength = 10;
			this.TCodeMeli.Name = "TCodeMeli";
			this.TCodeMeli.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TCodeMeli.ReadOnly = true;
			this.TCodeMeli.ShortcutsEnabled = false;
			this.TCodeMeli.Size = new System.Drawing.Size(136, 20);
			this.TCodeMeli.TabIndex = 6;
			this.TCodeMeli.TypeAll = fensaro.TypeAll.CodeMeli;
			this.TCodeMeli.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			// 
			// TFamili
			// 
			this.TFamili.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TFamili.BackColor = System.Drawing.Color.White;
			this.TFamili.Border.Class = "TextBoxBorder";
			this.TFamili.Enabled = false;
			this.TFamili.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TFamili.ForeColor = System.Drawing.SystemColors.WindowText;
			this.TFamili.Location = new System.Drawing.Point(9, 4);
			this.TFamili.Margin = new System.Windows.Forms.Padding(0);
			this.TFamili.MaxLength = 50;
			this.TFamili.Name = "TFamili";
			this.TFamili.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TFamili.ReadOnly = true;
			this.TFamili.Size = new System.Drawing.Size(281, 20);
			this.TFamili.TabIndex = 5;
			this.TFamili.TypeAll = fensaro.TypeAll.Matni;
			this.TFamili.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			this.TFamili.WatermarkText = "نام خانوادگی";
			// 
			// buttonX2
			// 
			this.buttonX2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
			this.buttonX2.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.buttonX2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
			this.buttonX2.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
			this.buttonX2.ImageFixedSize = new System.Drawing.Size(16, 16);
			this.buttonX2.Location = new System.Drawing.Point(173, 58);
			this.buttonX2.Name = "buttonX2";
			this.buttonX2.Size = new System.Drawing.Size(76, 24);
			this.buttonX2.TabIndex = 54;
			this.buttonX2.Text = "فایل Word";
			this.buttonX2.Click += new System.EventHandler(this.buttonX2_Click);
			// 
			// buttonX1
			// 
			this.buttonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
			this.buttonX1.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.buttonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
			this.buttonX1.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
			this.buttonX1.ImageFixedSize = new System.Drawing.Size(16, 16);
			this.buttonX1.Location = new System.Drawing.Point(91, 58);
			this.buttonX1.Name = "buttonX1";
			this.buttonX1.Size = new System.Drawing.Size(76, 24);
			this.buttonX1.TabIndex = 53;
			this.buttonX1.Text = "سایر فایل ها";
			this.buttonX1.Click += new System.EventHandler(this.buttonX1_Click);
			// 
			// BtnMohasebe
			// 
			this.BtnMohasebe.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
			this.BtnMohasebe.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.BtnMohasebe.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground;
			this.BtnMohasebe.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
			this.BtnMohasebe.ImageFixedSize = new System.Drawing.Size(16, 16);
			this.BtnMohasebe.Location = new System.Drawing.Point(9, 58);
			this.BtnMohasebe.Name = "BtnMohasebe";
			this.BtnMohasebe.Size = new System.Drawing.Size(76, 24);
			this.BtnMohasebe.TabIndex = 52;
			this.BtnMohasebe.Text = "فایل پیوست";
			this.BtnMohasebe.Click += new System.EventHandler(this.BtnMohasebe_Click);
			// 
			// labelX5
			// 
			this.labelX5.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX5.AutoSize = true;
			this.labelX5.BackColor = System.Drawing.Color.Transparent;
			this.labelX5.Location = new System.Drawing.Point(777, 4);
			this.labelX5.Margin = new System.Windows.Forms.Padding(0);
			this.labelX5.Name = "labelX5";
			this.labelX5.Size = new System.Drawing.Size(23, 15);
			this.labelX5.TabIndex = 51;
			this.labelX5.Text = "تاریخ";
			// 
			// TDate
			// 
			this.TDate.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TDate.BackColor = System.Drawing.Color.LemonChiffon;
			this.TDate.Border.Class = "TextBoxBorder";
			this.TDate.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TDate.Location = new System.Drawing.Point(636, 4);
			this.TDate.Margin = new System.Windows.Forms.Padding(0);
			this.TDate.MaxLength = 10;
			this.TDate.Name = "TDate";
			this.TDate.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
			this.TDate.ShortcutsEnabled = false;
			this.TDate.Size = new System.Drawing.Size(136, 20);
			this.TDate.TabIndex = 3;
			this.TDate.TypeAll = fensaro.TypeAll.Tarikh;
			this.TDate.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			// 
			// TSharh
			// 
			this.TSharh.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TSharh.BackColor = System.Drawing.Color.White;
			this.TSharh.Border.Class = "TextBoxBorder";
			this.TSharh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TSharh.Location = new System.Drawing.Point(9, 32);
			this.TSharh.Margin = new System.Windows.Forms.Padding(0);
			this.TSharh.MaxLength = 500;
			this.TSharh.Name = "TSharh";
			this.TSharh.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
			this.TSharh.Size = new System.Drawing.Size(763, 20);
			this.TSharh.TabIndex = 7;
			this.TSharh.TypeAll = fensaro.TypeAll.Matni;
			this.TSharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			this.TSharh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
			// 
			// labelX1
			// 
			this.labelX1.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX1.AutoSize = true;
			this.labelX1.BackColor = System.Drawing.Color.Transparent;
			this.labelX1.Location = new System.Drawing.Point(777, 37);
			this.labelX1.Margin = new System.Windows.Forms.Padding(0);
			this.labelX1.Name = "labelX1";
			this.labelX1.Size = new System.Drawing.Size(24, 15);
			this.labelX1.TabIndex = 49;
			this.labelX1.Text = "شرح";
			// 
			// TName
			// 
			this.TName.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TName.BackColor = System.Drawing.Color.LemonChiffon;
			this.TName.Border.Class = "TextBoxBorder";
			this.TName.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TName.ForeColor = System.Drawing.SystemColors.WindowText;
			this.TName.Location = new System.Drawing.Point(290, 4);
			this.TName.Margin = new System.Windows.Forms.Padding(0);
			this.TName.MaxLength = 50;
			this.TName.Name = "TName";
			this.TName.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
			this.TName.ReadOnly = true;
			this.TName.Size = new System.Drawing.Size(240, 20);
			this.TName.TabIndex = 4;
			this.TName.TypeAll = fensaro.TypeAll.Matni;
			this.TName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			this.TName.WatermarkText = "نام انتخاب با F1";
			this.TName.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TName_KeyDown);
			// 
			// labelX3
			// 
			this.labelX3.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX3.AutoSize = true;
			this.labelX3.BackColor = System.Drawing.Color.Transparent;
			this.labelX3.Location = new System.Drawing.Point(978, 7);
			this.labelX3.Margin = new System.Windows.Forms.Padding(0);
			this.labelX3.Name = "labelX3";
			this.labelX3.Size = new System.Drawing.Size(31, 15);
			this.labelX3.TabIndex = 44;
			this.labelX3.Text = "شماره";
			// 
			// TId
			// 
			this.TId.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.TId.BackColor = System.Drawing.Color.LemonChiffon;
			this.TId.Border.Class = "TextBoxBorder";
			this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
			this.TId.Location = new System.Drawing.Point(839, 6);
			this.TId.Margin = new System.Windows.Forms.Padding(0);
			this.TId.MaxLength = 10;
			this.TId.Name = "TId";
			this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
			this.TId.ShortcutsEnabled = false;
			this.TId.Size = new System.Drawing.Size(136, 20);
			this.TId.TabIndex = 2;
			this.TId.TypeAll = fensaro.TypeAll.Adadi;
			this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
			this.TId.TextChanged += new System.EventHandler(this.TId_TextChanged);
			// 
			// labelX4
			// 
			this.labelX4.Anchor = System.Windows.Forms.AnchorStyles.None;
			this.labelX4.AutoSize = true;
			this.labelX4.BackColor = System.Drawing.Color.Transparent;
			this.labelX4.Location = new System.Drawing.Point(534, 6);
			this.labelX4.Margin = new System.Windows.Forms.Padding(0);
			this.labelX4.Name = "labelX4";
			this.labelX4.Size = new System.Drawing.Size(48, 15);
			this.labelX4.TabIndex = 46;
			this.labelX4.Text = "نام شخص";
			// 
			// tabItem1
			// 
			this.tabItem1.AttachedControl = this.tabControlPanel1;
			this.tabItem1.Name = "tabItem1";
			this.tabItem1.Text = "";
			// 
			// BindingNavigator1
			// 
			this.BindingNavigator1.AddNewItem = null;
			this.BindingNavigator1.CountItem = null;
			this.BindingNavigator1.DeleteItem = null;
			this.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
			this.BindingNavigator1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.BindingNavigatorSeparator,
            this.SaveToolStripButton,
            this.EditButton,
            this.DeleteButton,
            this.NewButton,
            this.ExportExcelButton,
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
			this.BindingNavigator1.Size = new System.Drawing.Size(1020, 25);
			this.BindingNavigator1.TabIndex = 34;
			this.BindingNavigator1.Text = "BindingNavigator1";
			// 
			// BindingNavigatorSeparator
			// 
			this.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
			this.BindingNavigatorSeparator.Size = new System.Drawing.Size(6, 25);
			// 
			// SaveToolStripButton
			// 
			this.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
			this.SaveToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("SaveToolStripButton.Image")));
			this.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
			this.SaveToolStripButton.Name = "SaveToolStripButton";
			this.SaveToolStripButton.Size = new System.Drawing.Size(23, 22);
			this.SaveToolStripButton.Text = "&ثبت - F4";
			this.SaveToolStripButton.Click += new System.EventHandler(this.SaveToolStripButton_Click);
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
			// OfficeFormAdorner1
			// 
			this.OfficeFormAdorner1.DocumentName = "                                                       فرم های صدور پروانه";
			this.OfficeFormAdorner1.Form = this;
			this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black;
			this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
			// 
			// Frm_parvaneForm1
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(1020, 650);
			this.Controls.Add(this.PanelEx1);
			this.Font = new System.Drawing.Font("Tahoma", 8F);
			this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
			this.KeyPreview = true;
			this.MaximizeBox = false;
			this.MaximumSize = new System.Drawing.Size(1020, 650);
			this.MinimizeBox = false;
			this.MinimumSize = new System.Drawing.Size(1020, 650);
			this.Name = "Frm_parvaneForm1";
			this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
			this.ShowIcon = false;
			this.ShowInTaskbar = false;
			this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
			this.Tag = "";
			this.Text = "فرم های صدور پروانه";
			this.Load += new System.EventHandler(this.Form_EP_Adavat_Load);
			this.Shown += new System.EventHandler(this.Form_EP_Adavat_Shown);
			this.VisibleChanged += new System.EventHandler(this.Frm_EP_Adavat_VisibleChanged);
			this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Form_EP_Adavat_FormClosing);
			this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Form_EP_Adavat_KeyDown);
			this.PanelEx1.ResumeLayout(false);
			this.PanelEx1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.tabControl1)).EndInit();
			this.tabControl1.ResumeLayout(false);
			this.tabControlPanel1.ResumeLayout(false);
			this.tabControlPanel1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
			this.BindingNavigator1.ResumeLayout(false);
			this.BindingNavigator1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
			this.ResumeLayout(false);

		}

		internal DevComponents.DotNetBar.PanelEx PanelEx1;
		internal System.Windows.Forms.BindingNavigator BindingNavigator1;
		internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
		internal System.Windows.Forms.ToolStripButton SaveToolStripButton;
		internal System.Windows.Forms.ToolStripButton DeleteButton;
		internal System.Windows.Forms.ToolStripButton NewButton;
		internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
		internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
		internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
		internal System.Windows.Forms.ToolStripButton EditButton;
		internal Janus.Windows.GridEX.GridEX Dg;
		internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
		private DevComponents.DotNetBar.TabControl tabControl1;
		private DevComponents.DotNetBar.TabControlPanel tabControlPanel1;
		internal fensaro.TextboxX_fensaroAll TSharh;
		internal DevComponents.DotNetBar.LabelX labelX1;
		internal fensaro.TextboxX_fensaroAll TName;
		internal DevComponents.DotNetBar.LabelX labelX3;
		internal fensaro.TextboxX_fensaroAll TId;
		internal DevComponents.DotNetBar.LabelX labelX4;
		private DevComponents.DotNetBar.TabItem tabItem1;
		private System.Windows.Forms.ToolStripButton ExportExcelButton;
		internal DevComponents.DotNetBar.LabelX labelX2;
		private System.Windows.Forms.ComboBox comboBox1;
		internal DevComponents.DotNetBar.LabelX labelX5;
		internal fensaro.TextboxX_fensaroAll TDate;
		internal DevComponents.DotNetBar.ButtonX buttonX2;
		internal DevComponents.DotNetBar.ButtonX buttonX1;
		internal DevComponents.DotNetBar.ButtonX BtnMohasebe;
		internal fensaro.TextboxX_fensaroAll TFamili;
		internal DevComponents.DotNetBar.LabelX labelX6;
		internal fensaro.TextboxX_fensaroAll TCodeMeli;
		internal fensaro.TextboxX_fensaroAll TDeh;
		internal DevComponents.DotNetBar.LabelX LDeh;
		internal DevComponents.DotNetBar.ButtonX ButtonX5;
	}
}
