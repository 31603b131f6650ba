namespace Bravara
{
	partial class Frm_ER_Khanevar_Afrad
	{
		/// <summary>
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.IContainer components = null;

        internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;

        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        private DevComponents.DotNetBar.TabControl tabControl1;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel2;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro15;
        internal fensaro.TextboxX_fensaroAll textboxX_fensaro14;
        internal DevComponents.DotNetBar.LabelX labelX32;
        private DevComponents.DotNetBar.TabItem tabItem2;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel1;
        internal fensaro.TextboxX_fensaroAll TSerialShenasname;
        internal fensaro.TextboxX_fensaroAll TShomareShenasname;
        internal fensaro.TextboxX_fensaroAll Datefot;
        internal fensaro.TextboxX_fensaroAll tShoghl;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx CoVaziattahhol;
        internal DevComponents.Editors.ComboItem comboItem1;
        internal DevComponents.Editors.ComboItem comboItem4;
        internal fensaro.TextboxX_fensaroAll TReshteyeTahsili;
        internal fensaro.TextboxX_fensaroAll TMizanetahsilat;
        internal fensaro.TextboxX_fensaroAll TMobile;
        internal fensaro.TextboxX_fensaroAll TDateTavallod;
        internal fensaro.TextboxX_fensaroAll TNameMadar;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx CoJensiat;
        internal DevComponents.Editors.ComboItem ComboItem2;
        internal DevComponents.Editors.ComboItem ComboItem3;
        internal DevComponents.DotNetBar.LabelX labelX17;
        internal DevComponents.DotNetBar.LabelX labelX16;
        internal DevComponents.DotNetBar.LabelX labelX15;
        internal DevComponents.DotNetBar.LabelX labelX14;
        internal DevComponents.DotNetBar.LabelX labelX13;
        internal DevComponents.DotNetBar.Controls.CheckBoxX Chfot;
        internal DevComponents.DotNetBar.LabelX labelX12;
        internal DevComponents.DotNetBar.LabelX labelX11;
        internal DevComponents.DotNetBar.LabelX labelX10;
        internal DevComponents.DotNetBar.LabelX labelX9;
        internal DevComponents.DotNetBar.LabelX labelX8;
        internal DevComponents.DotNetBar.LabelX labelX7;
        internal fensaro.TextboxX_fensaroAll TCodemelli;
        internal DevComponents.DotNetBar.Controls.CheckBoxX ChSarparast;
        internal fensaro.TextboxX_fensaroAll TNamepedar;
        internal DevComponents.DotNetBar.LabelX labelX6;
        internal DevComponents.DotNetBar.LabelX labelX3;
        internal DevComponents.DotNetBar.LabelX LabelX2;
        internal fensaro.TextboxX_fensaroAll TName;
        internal fensaro.TextboxX_fensaroAll TNesbat;
        internal DevComponents.DotNetBar.LabelX labelX4;
        internal DevComponents.DotNetBar.LabelX LabelX1;
        internal fensaro.TextboxX_fensaroAll TId;
        internal fensaro.TextboxX_fensaroAll TLastname;
        internal DevComponents.DotNetBar.LabelX labelX5;
        private DevComponents.DotNetBar.TabItem tabItem1;

        internal Janus.Windows.GridEX.GridEX Dg;
        internal System.Windows.Forms.BindingNavigator BindingNavigator1;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
        internal System.Windows.Forms.ToolStripButton SaveButton;
        internal System.Windows.Forms.ToolStripButton EditButton;
        internal System.Windows.Forms.ToolStripButton DeleteButton;
        internal System.Windows.Forms.ToolStripButton NewButton;
        internal System.Windows.Forms.ToolStripButton toolStripButton2;
        internal System.Windows.Forms.ToolStripButton PrintToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator1;
        internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
        internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
        private System.Windows.Forms.ToolStripButton ExportExcelButton;
        internal DevComponents.DotNetBar.LabelX labelX18;
        internal fensaro.TextboxX_fensaroAll TnameKol;
        internal fensaro.TextboxX_fensaroAll tt1;

		/// <summary>
		/// Clean up any resources being used.
		/// </summary>
		/// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
		protected override void Dispose(bool disposing)
		{
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}

		#region Windows Form Designer generated code

		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
            this.components = new System.ComponentModel.Container();
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_ER_Khanevar_Afrad));
            this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.SaveButton = new System.Windows.Forms.ToolStripButton();
            this.EditButton = new System.Windows.Forms.ToolStripButton();
            this.DeleteButton = new System.Windows.Forms.ToolStripButton();
            this.NewButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripButton2 = new System.Windows.Forms.ToolStripButton();
            this.PrintToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.ExportExcelButton = new System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.tabControl1 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel1 = new DevComponents.DotNetBar.TabControlPanel();
            this.tt1 = new fensaro.TextboxX_fensaroAll();
            this.labelX18 = new DevComponents.DotNetBar.LabelX();
            this.TnameKol = new fensaro.TextboxX_fensaroAll();
            this.TSerialShenasname = new fensaro.TextboxX_fensaroAll();
            this.TShomareShenasname = new fensaro.TextboxX_fensaroAll();
            this.Datefot = new fensaro.TextboxX_fensaroAll();
            this.tShoghl = new fensaro.TextboxX_fensaroAll();
            this.CoVaziattahhol = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.comboItem1 = new DevComponents.Editors.ComboItem();
            this.comboItem4 = new DevComponents.Editors.ComboItem();
            this.TReshteyeTahsili = new fensaro.TextboxX_fensaroAll();
            this.TMizanetahsilat = new fensaro.TextboxX_fensaroAll();
            this.TMobile = new fensaro.TextboxX_fensaroAll();
            this.TDateTavallod = new fensaro.TextboxX_fensaroAll();
            this.TNameMadar = new fensaro.TextboxX_fensaroAll();
            this.CoJensiat = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.ComboItem2 = new DevComponents.Editors.ComboItem();
            this.ComboItem3 = new DevComponents.Editors.ComboItem();
            this.labelX17 = new DevComponents.DotNetBar.LabelX();
            this.labelX16 = new DevComponents.DotNetBar.LabelX();
            this.labelX15 = new DevComponents.DotNetBar.LabelX();
            this.labelX14 = new DevComponents.DotNetBar.LabelX();
            this.labelX13 = new DevComponents.DotNetBar.LabelX();
            this.Chfot = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.labelX12 = new DevComponents.DotNetBar.LabelX();
            this.labelX11 = new DevComponents.DotNetBar.LabelX();
            this.labelX10 = new DevComponents.DotNetBar.LabelX();
            this.labelX9 = new DevComponents.DotNetBar.LabelX();
            this.labelX8 = new DevComponents.DotNetBar.LabelX();
            this.labelX7 = new DevComponents.DotNetBar.LabelX();
            this.TCodemelli = new fensaro.TextboxX_fensaroAll();
            this.ChSarparast = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.TNamepedar = new fensaro.TextboxX_fensaroAll();
            this.labelX6 = new DevComponents.DotNetBar.LabelX();
            this.labelX3 = new DevComponents.DotNetBar.LabelX();
            this.LabelX2 = new DevComponents.DotNetBar.LabelX();
            this.TName = new fensaro.TextboxX_fensaroAll();
            this.TNesbat = new fensaro.TextboxX_fensaroAll();
            this.labelX4 = new DevComponents.DotNetBar.LabelX();
            this.LabelX1 = new DevComponents.DotNetBar.LabelX();
            this.TId = new fensaro.TextboxX_fensaroAll();
            this.TLastname = new fensaro.TextboxX_fensaroAll();
            this.labelX5 = new DevComponents.DotNetBar.LabelX();
            this.tabItem1 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabControlPanel2 = new DevComponents.DotNetBar.TabControlPanel();
            this.textboxX_fensaro15 = new fensaro.TextboxX_fensaroAll();
            this.textboxX_fensaro14 = new fensaro.TextboxX_fensaroAll();
            this.labelX32 = new DevComponents.DotNetBar.LabelX();
            this.tabItem2 = new DevComponents.DotNetBar.TabItem(this.components);

            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
            this.PanelEx1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl1)).BeginInit();
            this.tabControl1.SuspendLayout();
            this.tabControlPanel1.SuspendLayout();
            this.tabControlPanel2.SuspendLayout();
            this.SuspendLayout();
            // 
            // OfficeFormAdorner1
            // 
            this.OfficeFormAdorner1.DocumentName = "                                                                                           مشخصات ا" +
    "فراد خانواده";
            this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black;
            this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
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
            this.toolStripButton2,
            this.PrintToolStripButton,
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
            this.BindingNavigator1.Size = new System.Drawing.Size(1012, 25);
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
            this.DeleteButton.Click += new System.EventHandler(this.deleteButton_Click);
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
            // toolStripButton2
            // 
            this.toolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolStripButton2.Image = ((System.Drawing.Image)(resources.GetObject("toolStripButton2.Image")));
            this.toolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButton2.Name = "toolStripButton2";
            this.toolStripButton2.Size = new System.Drawing.Size(23, 22);
            this.toolStripButton2.Text = "&چاپ - F6";
            this.toolStripButton2.Visible = false;
            // 
            // PrintToolStripButton
            // 
            this.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.PrintToolStripButton.Image = global::Bravara.Properties.Resources.ToolStripButton107;
            this.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.PrintToolStripButton.Name = "PrintToolStripButton";
            this.PrintToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.PrintToolStripButton.Text = "پیوست مدارک";
            this.PrintToolStripButton.Click += new System.EventHandler(this.PrintToolStripButton_Click);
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
            this.Dg.Size = new System.Drawing.Size(1012, 466);
            this.Dg.TabIndex = 175;
            this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.Dg.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Dg_MouseDown);
            this.Dg.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyUp);
            // 
            // PanelEx1
            // 
            this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.Dg);
            this.PanelEx1.Controls.Add(this.tabControl1);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(1012, 656);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 3;
            // 
            // tabControl1
            // 
            this.tabControl1.BackColor = System.Drawing.Color.Transparent;
            this.tabControl1.CanReorderTabs = true;
            this.tabControl1.Controls.Add(this.tabControlPanel1);
            this.tabControl1.Controls.Add(this.tabControlPanel2);
            this.tabControl1.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl1.Location = new System.Drawing.Point(0, 491);
            this.tabControl1.Name = "tabControl1";
            this.tabControl1.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl1.SelectedTabIndex = 0;
            this.tabControl1.Size = new System.Drawing.Size(1012, 165);
            this.tabControl1.TabIndex = 188;
            this.tabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl1.Tabs.Add(this.tabItem1);
            this.tabControl1.Tabs.Add(this.tabItem2);
            this.tabControl1.Text = "مشخصات مکان خصوصی";
            // 
            // tabControlPanel1
            // 
            this.tabControlPanel1.Controls.Add(this.tt1);
            this.tabControlPanel1.Controls.Add(this.labelX18);
            this.tabControlPanel1.Controls.Add(this.TnameKol);
            this.tabControlPanel1.Controls.Add(this.TSerialShenasname);
            this.tabControlPanel1.Controls.Add(this.TShomareShenasname);
            this.tabControlPanel1.Controls.Add(this.Datefot);
            this.tabControlPanel1.Controls.Add(this.tShoghl);
            this.tabControlPanel1.Controls.Add(this.CoVaziattahhol);
            this.tabControlPanel1.Controls.Add(this.TReshteyeTahsili);
            this.tabControlPanel1.Controls.Add(this.TMizanetahsilat);
            this.tabControlPanel1.Controls.Add(this.TMobile);
            this.tabControlPanel1.Controls.Add(this.TDateTavallod);
            this.tabControlPanel1.Controls.Add(this.TNameMadar);
            this.tabControlPanel1.Controls.Add(this.CoJensiat);
            this.tabControlPanel1.Controls.Add(this.labelX17);
            this.tabControlPanel1.Controls.Add(this.labelX16);
            this.tabControlPanel1.Controls.Add(this.labelX15);
            this.tabControlPanel1.Controls.Add(this.labelX14);
            this.tabControlPanel1.Controls.Add(this.labelX13);
            this.tabControlPanel1.Controls.Add(this.Chfot);
            this.tabControlPanel1.Controls.Add(this.labelX12);
            this.tabControlPanel1.Controls.Add(this.labelX11);
            this.tabControlPanel1.Controls.Add(this.labelX10);
            this.tabControlPanel1.Controls.Add(this.labelX9);
            this.tabControlPanel1.Controls.Add(this.labelX8);
            this.tabControlPanel1.Controls.Add(this.labelX7);
            this.tabControlPanel1.Controls.Add(this.TCodemelli);
            this.tabControlPanel1.Controls.Add(this.ChSarparast);
            this.tabControlPanel1.Controls.Add(this.TNamepedar);
            this.tabControlPanel1.Controls.Add(this.labelX6);
            this.tabControlPanel1.Controls.Add(this.labelX3);
            this.tabControlPanel1.Controls.Add(this.LabelX2);
            this.tabControlPanel1.Controls.Add(this.TName);
            this.tabControlPanel1.Controls.Add(this.TNesbat);
            this.tabControlPanel1.Controls.Add(this.labelX4);
            this.tabControlPanel1.Controls.Add(this.LabelX1);
            this.tabControlPanel1.Controls.Add(this.TId);
            this.tabControlPanel1.Controls.Add(this.TLastname);
            this.tabControlPanel1.Controls.Add(this.labelX5);
            this.tabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel1.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel1.Name = "tabControlPanel1";
            this.tabControlPanel1.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel1.Size = new System.Drawing.Size(1012, 139);
            this.tabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel1.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel1.Style.GradientAngle = 90;
            this.tabControlPanel1.TabIndex = 1;
            this.tabControlPanel1.TabItem = this.tabItem1;
            // 
            // tt1
            // 
            this.tt1.BackColor = System.Drawing.Color.LemonChiffon;
            this.tt1.Border.Class = "TextBoxBorder";
            this.tt1.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.tt1.Location = new System.Drawing.Point(739, 27);
            this.tt1.MaxLength = 200;
            this.tt1.Name = "tt1";
            this.tt1.NoeEjbariAll = fensaro.NoeEjbariAll.Persian;
            this.tt1.Size = new System.Drawing.Size(46, 20);
            this.tt1.TabIndex = 2;
            this.tt1.TypeAll = fensaro.TypeAll.Int;
            this.tt1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.tt1.WatermarkText = "کد";
            this.tt1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.tt1_KeyDown);
            this.tt1.TextChanged += new System.EventHandler(this.tt1_TextChanged);
            // 
            // labelX18
            // 
            this.labelX18.AutoSize = true;
            this.labelX18.BackColor = System.Drawing.Color.Transparent;
            this.labelX18.Location = new System.Drawing.Point(744, 106);
            this.labelX18.Name = "labelX18";
            this.labelX18.Size = new System.Drawing.Size(83, 15);
            this.labelX18.TabIndex = 96;
            this.labelX18.Text = "نام و نام خانوادگی";
            // 
            // TnameKol
            // 
            this.TnameKol.BackColor = System.Drawing.Color.LemonChiffon;
            this.TnameKol.Border.Class = "TextBoxBorder";
            this.TnameKol.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TnameKol.Location = new System.Drawing.Point(528, 105);
            this.TnameKol.MaxLength = 150;
            this.TnameKol.Name = "TnameKol";
            this.TnameKol.NoeEjbariAll = fensaro.NoeEjbariAll.Persian;
            this.TnameKol.Size = new System.Drawing.Size(212, 20);
            this.TnameKol.TabIndex = 95;
            this.TnameKol.TypeAll = fensaro.TypeAll.String;
            this.TnameKol.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // TSerialShenasname
            // 
            this.TSerialShenasname.BackColor = System.Drawing.Color.White;
            this.TSerialShenasname.Border.Class = "TextBoxBorder";
            this.TSerialShenasname.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSerialShenasname.Location = new System.Drawing.Point(405, 53);
            this.TSerialShenasname.MaxLength = 15;
            this.TSerialShenasname.Name = "TSerialShenasname";
            this.TSerialShenasname.NoeEjbariAll = fensaro.NoeEjbariAll.EngPas;
            this.TSerialShenasname.Size = new System.Drawing.Size(117, 20);
            this.TSerialShenasname.TabIndex = 9;
            this.TSerialShenasname.TypeAll = fensaro.TypeAll.String;
            this.TSerialShenasname.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // TShomareShenasname
            // 
            this.TShomareShenasname.BackColor = System.Drawing.Color.LemonChiffon;
            this.TShomareShenasname.Border.Class = "TextBoxBorder";
            this.TShomareShenasname.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TShomareShenasname.Location = new System.Drawing.Point(617, 53);
            this.TShomareShenasname.MaxLength = 10;
            this.TShomareShenasname.Name = "TShomareShenasname";
            this.TShomareShenasname.NoeEjbariAll = fensaro.NoeEjbariAll.Persian;
            this.TShomareShenasname.ShortcutsEnabled = false;
            this.TShomareShenasname.Size = new System.Drawing.Size(123, 20);
            this.TShomareShenasname.TabIndex = 8;
            this.TShomareShenasname.TypeAll = fensaro.TypeAll.Int;
            this.TShomareShenasname.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TShomareShenasname.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TShomareShenasname_KeyDown);
            // 
            // Datefot
            // 
            this.Datefot.BackColor = System.Drawing.Color.White;
            this.Datefot.Border.Class = "TextBoxBorder";
            this.Datefot.Enabled = false;
            this.Datefot.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.Datefot.Location = new System.Drawing.Point(18, 105);
            this.Datefot.MaxLength = 10;
            this.Datefot.Name = "Datefot";
            this.Datefot.NoeEjbariAll = fensaro.NoeEjbariAll.EngPas;
            this.Datefot.Size = new System.Drawing.Size(137, 20);
            this.Datefot.TabIndex = 20;
            this.Datefot.TypeAll = fensaro.TypeAll.Date;
            this.Datefot.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.Datefot.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Datefot_KeyDown);
            // 
            // tShoghl
            // 
            this.tShoghl.BackColor = System.Drawing.Color.White;
            this.tShoghl.Border.Class = "TextBoxBorder";
            this.tShoghl.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.tShoghl.Location = new System.Drawing.Point(226, 79);
            this.tShoghl.MaxLength = 200;
            this.tShoghl.Name = "tShoghl";
            this.tShoghl.NoeEjbariAll = fensaro.NoeEjbariAll.EngPas;
            this.tShoghl.Size = new System.Drawing.Size(137, 20);
            this.tShoghl.TabIndex = 15;
            this.tShoghl.TypeAll = fensaro.TypeAll.String;
            this.tShoghl.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.tShoghl.WatermarkText = "انتخاب با F1";
            this.tShoghl.KeyDown += new System.Windows.Forms.KeyEventHandler(this.tShoghl_KeyDown);
            this.tShoghl.Leave += new System.EventHandler(this.tShoghl_Leave);
            this.tShoghl.KeyUp += new System.Windows.Forms.KeyEventHandler(this.tShoghl_KeyUp);
            // 
            // CoVaziattahhol
            // 
            this.CoVaziattahhol.DisplayMember = "Text";
            this.CoVaziattahhol.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoVaziattahhol.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoVaziattahhol.FormattingEnabled = true;
            this.CoVaziattahhol.ItemHeight = 14;
            this.CoVaziattahhol.Items.AddRange(new object[] {
            this.comboItem1,
            this.comboItem4});
            this.CoVaziattahhol.Location = new System.Drawing.Point(18, 79);
            this.CoVaziattahhol.Name = "CoVaziattahhol";
            this.CoVaziattahhol.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoVaziattahhol.Size = new System.Drawing.Size(137, 20);
            this.CoVaziattahhol.TabIndex = 16;
            this.CoVaziattahhol.KeyDown += new System.Windows.Forms.KeyEventHandler(this.CoVaziattahhol_KeyDown);
            // 
            // comboItem1
            // 
            this.comboItem1.Text = "متاهل";
            this.comboItem1.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem1.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem4
            // 
            this.comboItem4.Text = "مجرد";
            this.comboItem4.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem4.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // TReshteyeTahsili
            // 
            this.TReshteyeTahsili.BackColor = System.Drawing.Color.White;
            this.TReshteyeTahsili.Border.Class = "TextBoxBorder";
            this.TReshteyeTahsili.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TReshteyeTahsili.Location = new System.Drawing.Point(405, 79);
            this.TReshteyeTahsili.MaxLength = 150;
            this.TReshteyeTahsili.Name = "TReshteyeTahsili";
            this.TReshteyeTahsili.NoeEjbariAll = fensaro.NoeEjbariAll.EngPas;
            this.TReshteyeTahsili.Size = new System.Drawing.Size(117, 20);
            this.TReshteyeTahsili.TabIndex = 14;
            this.TReshteyeTahsili.TypeAll = fensaro.TypeAll.String;
            this.TReshteyeTahsili.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // TMizanetahsilat
            // 
            this.TMizanetahsilat.BackColor = System.Drawing.Color.White;
            this.TMizanetahsilat.Border.Class = "TextBoxBorder";
            this.TMizanetahsilat.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMizanetahsilat.Location = new System.Drawing.Point(617, 79);
            this.TMizanetahsilat.MaxLength = 200;
            this.TMizanetahsilat.Name = "TMizanetahsilat";
            this.TMizanetahsilat.NoeEjbariAll = fensaro.NoeEjbariAll.EngPas;
            this.TMizanetahsilat.Size = new System.Drawing.Size(123, 20);
            this.TMizanetahsilat.TabIndex = 13;
            this.TMizanetahsilat.TypeAll = fensaro.TypeAll.String;
            this.TMizanetahsilat.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TMizanetahsilat.WatermarkText = "انتخاب با F1";
            this.TMizanetahsilat.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TMizanetahsilat_KeyDown);
            this.TMizanetahsilat.Leave += new System.EventHandler(this.TMizanetahsilat_Leave);
            this.TMizanetahsilat.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMizanetahsilat_KeyUp);
            // 
            // TMobile
            // 
            this.TMobile.BackColor = System.Drawing.Color.White;
            this.TMobile.Border.Class = "TextBoxBorder";
            this.TMobile.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMobile.Location = new System.Drawing.Point(833, 105);
            this.TMobile.MaxLength = 10;
            this.TMobile.Name = "TMobile";
            this.TMobile.NoeEjbariAll = fensaro.NoeEjbariAll.EngPas;
            this.TMobile.Size = new System.Drawing.Size(108, 20);
            this.TMobile.TabIndex = 17;
            this.TMobile.TypeAll = fensaro.TypeAll.Mobile;
            this.TMobile.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // TDateTavallod
            // 
            this.TDateTavallod.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDateTavallod.Border.Class = "TextBoxBorder";
            this.TDateTavallod.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDateTavallod.Location = new System.Drawing.Point(833, 79);
            this.TDateTavallod.MaxLength = 10;
            this.TDateTavallod.Name = "TDateTavallod";
            this.TDateTavallod.NoeEjbariAll = fensaro.NoeEjbariAll.Persian;
            this.TDateTavallod.Size = new System.Drawing.Size(108, 20);
            this.TDateTavallod.TabIndex = 12;
            this.TDateTavallod.TypeAll = fensaro.TypeAll.Date;
            this.TDateTavallod.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TDateTavallod.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TDateTavallod_KeyDown);
            // 
            // TNameMadar
            // 
            this.TNameMadar.BackColor = System.Drawing.Color.White;
            this.TNameMadar.Border.Class = "TextBoxBorder";
            this.TNameMadar.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TNameMadar.Location = new System.Drawing.Point(18, 53);
            this.TNameMadar.MaxLength = 150;
            this.TNameMadar.Name = "TNameMadar";
            this.TNameMadar.NoeEjbariAll = fensaro.NoeEjbariAll.EngPas;
            this.TNameMadar.Size = new System.Drawing.Size(137, 20);
            this.TNameMadar.TabIndex = 11;
            this.TNameMadar.TypeAll = fensaro.TypeAll.String;
            this.TNameMadar.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // CoJensiat
            // 
            this.CoJensiat.DisplayMember = "Text";
            this.CoJensiat.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoJensiat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoJensiat.FormattingEnabled = true;
            this.CoJensiat.ItemHeight = 14;
            this.CoJensiat.Items.AddRange(new object[] {
            this.ComboItem2,
            this.ComboItem3});
            this.CoJensiat.Location = new System.Drawing.Point(405, 27);
            this.CoJensiat.Name = "CoJensiat";
            this.CoJensiat.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoJensiat.Size = new System.Drawing.Size(117, 20);
            this.CoJensiat.TabIndex = 4;
            this.CoJensiat.KeyDown += new System.Windows.Forms.KeyEventHandler(this.CoJensiat_KeyDown);
            // 
            // ComboItem2
            // 
            this.ComboItem2.Text = "مذکر";
            this.ComboItem2.TextAlignment = System.Drawing.StringAlignment.Far;
            this.ComboItem2.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // ComboItem3
            // 
            this.ComboItem3.Text = "مونث";
            this.ComboItem3.TextAlignment = System.Drawing.StringAlignment.Far;
            this.ComboItem3.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX17
            // 
            this.labelX17.AutoSize = true;
            this.labelX17.BackColor = System.Drawing.Color.Transparent;
            this.labelX17.Location = new System.Drawing.Point(943, 106);
            this.labelX17.Name = "labelX17";
            this.labelX17.Size = new System.Drawing.Size(52, 15);
            this.labelX17.TabIndex = 94;
            this.labelX17.Text = "تلفن همراه";
            // 
            // labelX16
            // 
            this.labelX16.AutoSize = true;
            this.labelX16.BackColor = System.Drawing.Color.Transparent;
            this.labelX16.Location = new System.Drawing.Point(373, 81);
            this.labelX16.Name = "labelX16";
            this.labelX16.Size = new System.Drawing.Size(26, 15);
            this.labelX16.TabIndex = 93;
            this.labelX16.Text = "شغل";
            // 
            // labelX15
            // 
            this.labelX15.AutoSize = true;
            this.labelX15.BackColor = System.Drawing.Color.Transparent;
            this.labelX15.Location = new System.Drawing.Point(541, 81);
            this.labelX15.Name = "labelX15";
            this.labelX15.Size = new System.Drawing.Size(67, 15);
            this.labelX15.TabIndex = 92;
            this.labelX15.Text = "رشته تحصیلی";
            // 
            // labelX14
            // 
            this.labelX14.AutoSize = true;
            this.labelX14.BackColor = System.Drawing.Color.Transparent;
            this.labelX14.Location = new System.Drawing.Point(760, 81);
            this.labelX14.Name = "labelX14";
            this.labelX14.Size = new System.Drawing.Size(67, 15);
            this.labelX14.TabIndex = 91;
            this.labelX14.Text = "میزان تحصیلات";
            // 
            // labelX13
            // 
            this.labelX13.AutoSize = true;
            this.labelX13.BackColor = System.Drawing.Color.Transparent;
            this.labelX13.Location = new System.Drawing.Point(176, 106);
            this.labelX13.Name = "labelX13";
            this.labelX13.Size = new System.Drawing.Size(44, 15);
            this.labelX13.TabIndex = 90;
            this.labelX13.Text = "تاریخ فوت";
            // 
            // Chfot
            // 
            this.Chfot.AutoSize = true;
            this.Chfot.BackColor = System.Drawing.Color.Transparent;
            this.Chfot.Location = new System.Drawing.Point(299, 106);
            this.Chfot.Name = "Chfot";
            this.Chfot.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Chfot.Size = new System.Drawing.Size(64, 15);
            this.Chfot.TabIndex = 19;
            this.Chfot.Text = "فوت شده";
            this.Chfot.CheckedChanged += new System.EventHandler(this.Chfot_CheckedChanged);
            this.Chfot.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Chfot_KeyDown);
            // 
            // labelX12
            // 
            this.labelX12.AutoSize = true;
            this.labelX12.BackColor = System.Drawing.Color.Transparent;
            this.labelX12.Location = new System.Drawing.Point(952, 81);
            this.labelX12.Name = "labelX12";
            this.labelX12.Size = new System.Drawing.Size(43, 15);
            this.labelX12.TabIndex = 88;
            this.labelX12.Text = "تاریخ تولد";
            // 
            // labelX11
            // 
            this.labelX11.AutoSize = true;
            this.labelX11.BackColor = System.Drawing.Color.Transparent;
            this.labelX11.Location = new System.Drawing.Point(162, 81);
            this.labelX11.Name = "labelX11";
            this.labelX11.Size = new System.Drawing.Size(58, 15);
            this.labelX11.TabIndex = 87;
            this.labelX11.Text = "وضعیت تاهل";
            // 
            // labelX10
            // 
            this.labelX10.AutoSize = true;
            this.labelX10.BackColor = System.Drawing.Color.Transparent;
            this.labelX10.Location = new System.Drawing.Point(184, 55);
            this.labelX10.Name = "labelX10";
            this.labelX10.Size = new System.Drawing.Size(36, 15);
            this.labelX10.TabIndex = 86;
            this.labelX10.Text = "نام مادر";
            // 
            // labelX9
            // 
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.Location = new System.Drawing.Point(368, 55);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new System.Drawing.Size(31, 15);
            this.labelX9.TabIndex = 85;
            this.labelX9.Text = "نام پدر";
            // 
            // labelX8
            // 
            this.labelX8.AutoSize = true;
            this.labelX8.BackColor = System.Drawing.Color.Transparent;
            this.labelX8.Location = new System.Drawing.Point(528, 55);
            this.labelX8.Name = "labelX8";
            this.labelX8.Size = new System.Drawing.Size(80, 15);
            this.labelX8.TabIndex = 84;
            this.labelX8.Text = "سریال شناسنامه";
            // 
            // labelX7
            // 
            this.labelX7.AutoSize = true;
            this.labelX7.BackColor = System.Drawing.Color.Transparent;
            this.labelX7.Location = new System.Drawing.Point(746, 55);
            this.labelX7.Name = "labelX7";
            this.labelX7.Size = new System.Drawing.Size(81, 15);
            this.labelX7.TabIndex = 83;
            this.labelX7.Text = "شماره شناسنامه";
            // 
            // TCodemelli
            // 
            this.TCodemelli.BackColor = System.Drawing.Color.LemonChiffon;
            this.TCodemelli.Border.Class = "TextBoxBorder";
            this.TCodemelli.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TCodemelli.Location = new System.Drawing.Point(833, 53);
            this.TCodemelli.MaxLength = 10;
            this.TCodemelli.Name = "TCodemelli";
            this.TCodemelli.NoeEjbariAll = fensaro.NoeEjbariAll.Persian;
            this.TCodemelli.ShortcutsEnabled = false;
            this.TCodemelli.Size = new System.Drawing.Size(108, 20);
            this.TCodemelli.TabIndex = 7;
            this.TCodemelli.TypeAll = fensaro.TypeAll.Mobile;
            this.TCodemelli.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TCodemelli.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TCodemelli_KeyDown);
            this.TCodemelli.TextChanged += new System.EventHandler(this.TCodemelli_TextChanged);
            // 
            // ChSarparast
            // 
            this.ChSarparast.AutoSize = true;
            this.ChSarparast.BackColor = System.Drawing.Color.Transparent;
            this.ChSarparast.Location = new System.Drawing.Point(458, 110);
            this.ChSarparast.Name = "ChSarparast";
            this.ChSarparast.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.ChSarparast.Size = new System.Drawing.Size(64, 15);
            this.ChSarparast.TabIndex = 18;
            this.ChSarparast.Text = "سرپرست";
            this.ChSarparast.KeyDown += new System.Windows.Forms.KeyEventHandler(this.ChSarparast_KeyDown);
            // 
            // TNamepedar
            // 
            this.TNamepedar.BackColor = System.Drawing.Color.White;
            this.TNamepedar.Border.Class = "TextBoxBorder";
            this.TNamepedar.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TNamepedar.Location = new System.Drawing.Point(226, 53);
            this.TNamepedar.MaxLength = 150;
            this.TNamepedar.Name = "TNamepedar";
            this.TNamepedar.NoeEjbariAll = fensaro.NoeEjbariAll.EngPas;
            this.TNamepedar.Size = new System.Drawing.Size(137, 20);
            this.TNamepedar.TabIndex = 10;
            this.TNamepedar.TypeAll = fensaro.TypeAll.String;
            this.TNamepedar.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX6
            // 
            this.labelX6.AutoSize = true;
            this.labelX6.BackColor = System.Drawing.Color.Transparent;
            this.labelX6.Location = new System.Drawing.Point(958, 55);
            this.labelX6.Name = "labelX6";
            this.labelX6.Size = new System.Drawing.Size(37, 15);
            this.labelX6.TabIndex = 80;
            this.labelX6.Text = "کد ملی";
            // 
            // labelX3
            // 
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.Location = new System.Drawing.Point(161, 27);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(59, 15);
            this.labelX3.TabIndex = 74;
            this.labelX3.Text = "نام خانوادگی";
            // 
            // LabelX2
            // 
            this.LabelX2.AutoSize = true;
            this.LabelX2.BackColor = System.Drawing.Color.Transparent;
            this.LabelX2.Location = new System.Drawing.Point(384, 27);
            this.LabelX2.Name = "LabelX2";
            this.LabelX2.Size = new System.Drawing.Size(15, 15);
            this.LabelX2.TabIndex = 72;
            this.LabelX2.Text = "نام";
            // 
            // TName
            // 
            this.TName.BackColor = System.Drawing.Color.LemonChiffon;
            this.TName.Border.Class = "TextBoxBorder";
            this.TName.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TName.Location = new System.Drawing.Point(226, 27);
            this.TName.MaxLength = 150;
            this.TName.Name = "TName";
            this.TName.NoeEjbariAll = fensaro.NoeEjbariAll.Persian;
            this.TName.Size = new System.Drawing.Size(137, 20);
            this.TName.TabIndex = 5;
            this.TName.TypeAll = fensaro.TypeAll.String;
            this.TName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TName.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TName_KeyDown);
            this.TName.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TName_KeyUp);
            // 
            // TNesbat
            // 
            this.TNesbat.BackColor = System.Drawing.Color.LemonChiffon;
            this.TNesbat.Border.Class = "TextBoxBorder";
            this.TNesbat.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TNesbat.Location = new System.Drawing.Point(617, 27);
            this.TNesbat.MaxLength = 200;
            this.TNesbat.Name = "TNesbat";
            this.TNesbat.NoeEjbariAll = fensaro.NoeEjbariAll.Persian;
            this.TNesbat.Size = new System.Drawing.Size(123, 20);
            this.TNesbat.TabIndex = 3;
            this.TNesbat.TypeAll = fensaro.TypeAll.String;
            this.TNesbat.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TNesbat.WatermarkText = "انتخاب با F1";
            this.TNesbat.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TNesbat_KeyDown);
            this.TNesbat.Leave += new System.EventHandler(this.TNesbat_Leave);
            this.TNesbat.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TNesbat_KeyUp);
            this.TNesbat.TextChanged += new System.EventHandler(this.TNesbat_TextChanged);
            // 
            // labelX4
            // 
            this.labelX4.AutoSize = true;
            this.labelX4.BackColor = System.Drawing.Color.Transparent;
            this.labelX4.Location = new System.Drawing.Point(796, 27);
            this.labelX4.Name = "labelX4";
            this.labelX4.Size = new System.Drawing.Size(31, 15);
            this.labelX4.TabIndex = 76;
            this.labelX4.Text = "نسبت";
            // 
            // LabelX1
            // 
            this.LabelX1.AutoSize = true;
            this.LabelX1.BackColor = System.Drawing.Color.Transparent;
            this.LabelX1.Location = new System.Drawing.Point(982, 27);
            this.LabelX1.Name = "LabelX1";
            this.LabelX1.Size = new System.Drawing.Size(13, 15);
            this.LabelX1.TabIndex = 70;
            this.LabelX1.Text = "کد";
            // 
            // TId
            // 
            this.TId.BackColor = System.Drawing.Color.White;
            this.TId.Border.Class = "TextBoxBorder";
            this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId.Location = new System.Drawing.Point(833, 27);
            this.TId.MaxLength = 15;
            this.TId.Name = "TId";
            this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.EngPas;
            this.TId.ShortcutsEnabled = false;
            this.TId.Size = new System.Drawing.Size(108, 20);
            this.TId.TabIndex = 1;
            this.TId.TypeAll = fensaro.TypeAll.Int;
            this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TId.TextChanged += new System.EventHandler(this.TId_TextChanged);
            // 
            // TLastname
            // 
            this.TLastname.BackColor = System.Drawing.Color.LemonChiffon;
            this.TLastname.Border.Class = "TextBoxBorder";
            this.TLastname.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TLastname.Location = new System.Drawing.Point(18, 27);
            this.TLastname.MaxLength = 150;
            this.TLastname.Name = "TLastname";
            this.TLastname.NoeEjbariAll = fensaro.NoeEjbariAll.Persian;
            this.TLastname.Size = new System.Drawing.Size(137, 20);
            this.TLastname.TabIndex = 6;
            this.TLastname.TypeAll = fensaro.TypeAll.String;
            this.TLastname.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TLastname.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TLastname_KeyDown);
            this.TLastname.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TLastname_KeyUp);
            // 
            // labelX5
            // 
            this.labelX5.AutoSize = true;
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.Location = new System.Drawing.Point(570, 27);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(38, 15);
            this.labelX5.TabIndex = 78;
            this.labelX5.Text = "جنسیت";
            // 
            // tabItem1
            // 
            this.tabItem1.AttachedControl = this.tabControlPanel1;
            this.tabItem1.Name = "tabItem1";
            this.tabItem1.Text = "مشخصات افراد خانواده ";
            // 
            // tabControlPanel2
            // 
            this.tabControlPanel2.Controls.Add(this.textboxX_fensaro15);
            this.tabControlPanel2.Controls.Add(this.textboxX_fensaro14);
            this.tabControlPanel2.Controls.Add(this.labelX32);
            this.tabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel2.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel2.Name = "tabControlPanel2";
            this.tabControlPanel2.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel2.Size = new System.Drawing.Size(1012, 139);
            this.tabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel2.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel2.Style.GradientAngle = 90;
            this.tabControlPanel2.TabIndex = 2;
            this.tabControlPanel2.TabItem = this.tabItem2;
            // 
            // textboxX_fensaro15
            // 
            this.textboxX_fensaro15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro15.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro15.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro15.Enabled = false;
            this.textboxX_fensaro15.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro15.Location = new System.Drawing.Point(787, 27);
            this.textboxX_fensaro15.MaxLength = 150;
            this.textboxX_fensaro15.Name = "textboxX_fensaro15";
            this.textboxX_fensaro15.NoeEjbariAll = fensaro.NoeEjbariAll.EngPas;
            this.textboxX_fensaro15.Size = new System.Drawing.Size(114, 20);
            this.textboxX_fensaro15.TabIndex = 17;
            this.textboxX_fensaro15.TypeAll = fensaro.TypeAll.String;
            this.textboxX_fensaro15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.textboxX_fensaro15.WatermarkText = "انتخاب با F1";
            // 
            // textboxX_fensaro14
            // 
            this.textboxX_fensaro14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro14.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro14.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro14.Enabled = false;
            this.textboxX_fensaro14.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro14.Location = new System.Drawing.Point(493, 27);
            this.textboxX_fensaro14.MaxLength = 150;
            this.textboxX_fensaro14.Name = "textboxX_fensaro14";
            this.textboxX_fensaro14.NoeEjbariAll = fensaro.NoeEjbariAll.EngPas;
            this.textboxX_fensaro14.Size = new System.Drawing.Size(296, 20);
            this.textboxX_fensaro14.TabIndex = 15;
            this.textboxX_fensaro14.TypeAll = fensaro.TypeAll.String;
            this.textboxX_fensaro14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX32
            // 
            this.labelX32.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX32.AutoSize = true;
            this.labelX32.BackColor = System.Drawing.Color.Transparent;
            this.labelX32.Location = new System.Drawing.Point(913, 30);
            this.labelX32.Name = "labelX32";
            this.labelX32.Size = new System.Drawing.Size(33, 15);
            this.labelX32.TabIndex = 13;
            this.labelX32.Text = "حساب";
            // 
            // tabItem2
            // 
            this.tabItem2.AttachedControl = this.tabControlPanel2;
            this.tabItem2.Name = "tabItem2";
            this.tabItem2.Text = "سایر";
            // 
            // Frm_ER_Khanevar_Afrad
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1012, 656);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("Tahoma", 8F);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MaximumSize = new System.Drawing.Size(1020, 690);
            this.MinimizeBox = false;
            this.MinimumSize = new System.Drawing.Size(1020, 690);
            this.Name = "Frm_ER_Khanevar_Afrad";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "مشخصات افراد خانواده";
            this.Shown += new System.EventHandler(this.Form_ER_Khanevar_Afrad_Shown);
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Form_ER_Khanevar_Afrad_FormClosing);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Form_ER_Khanevar_Afrad_KeyDown);
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl1)).EndInit();
            this.tabControl1.ResumeLayout(false);
            this.tabControlPanel1.ResumeLayout(false);
            this.tabControlPanel1.PerformLayout();
            this.tabControlPanel2.ResumeLayout(false);
            this.tabControlPanel2.PerformLayout();
            this.ResumeLayout(false);

		}

        #endregion

    }
}
