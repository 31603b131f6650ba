namespace Bravara
{
    partial class Frm_AR_Am_Arse_Darsada
    {
        private System.ComponentModel.IContainer components = null;

        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Am_Arse_Darsada));
            Janus.Windows.GridEX.GridEXLayout DgDaftarche_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.tab1 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel1 = new DevComponents.DotNetBar.TabControlPanel();
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.tabControl2 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel3 = new DevComponents.DotNetBar.TabControlPanel();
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
            this.PanelEx1.Controls.Add(this.tab1);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(1028, 690);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 2;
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
            this.tab1.SelectedTabFont = new System.Drawing.Font("A1Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tab1.SelectedTabIndex = 0;
            this.tab1.Size = new System.Drawing.Size(1028, 665);
            this.tab1.TabIndex = 188;
            this.tab1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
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
            this.tabControlPanel1.Size = new System.Drawing.Size(1028, 639);
            this.tabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel1.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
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
            this.Dg.Font = new System.Drawing.Font("A1Tahoma", 8.25F);
            this.Dg.GroupByBoxVisible = false;
            this.Dg.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg.Location = new System.Drawing.Point(1, 1);
            this.Dg.Name = "Dg";
            this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.ScrollBarWidth = 17;
            this.Dg.Size = new System.Drawing.Size(1026, 556);
            this.Dg.TabIndex = 201;
            this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.Dg.DoubleClick += new System.EventHandler(this.Dg_DoubleClick);
            this.Dg.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Dg_MouseDown);
            this.Dg.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyUp);
            // 
            // tabControl2
            // 
            this.tabControl2.CanReorderTabs = false;
            this.tabControl2.Controls.Add(this.tabControlPanel3);
            this.tabControl2.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl2.Location = new System.Drawing.Point(1, 557);
            this.tabControl2.Name = "tabControl2";
            this.tabControl2.SelectedTabFont = new System.Drawing.Font("A1Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl2.SelectedTabIndex = 0;
            this.tabControl2.Size = new System.Drawing.Size(1026, 81);
            this.tabControl2.TabIndex = 200;
            this.tabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl2.Tabs.Add(this.tabItem3);
            this.tabControl2.TabsVisible = false;
            this.tabControl2.Text = "tabControl2";
            // 
            // tabControlPanel3
            // 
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
            this.tabControlPanel3.Size = new System.Drawing.Size(1026, 55);
            this.tabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel3.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel3.Style.GradientAngle = 90;
            this.tabControlPanel3.TabIndex = 1;
            this.tabControlPanel3.TabItem = this.tabItem3;
            // 
            // labelX1
            // 
            this.labelX1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX1.AutoSize = true;
            this.labelX1.BackColor = System.Drawing.Color.Transparent;
            this.labelX1.Location = new System.Drawing.Point(889, 14);
            this.labelX1.Name = "labelX1";
            this.labelX1.Size = new System.Drawing.Size(13, 15);
            this.labelX1.TabIndex = 230;
            this.labelX1.Text = "کد";
            // 
            // TId
            // 
            this.TId.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId.BackColor = System.Drawing.Color.White;
            this.TId.Border.Class = "TextBoxBorder";
            this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId.Location = new System.Drawing.Point(717, 13);
            this.TId.MaxLength = 9;
            this.TId.Name = "TId";
            this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TId.Size = new System.Drawing.Size(145, 20);
            this.TId.TabIndex = 1;
            this.TId.TypeAll = fensaro.TypeAll.integer;
            this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId.TextChanged += new System.EventHandler(this.TId_TextChanged);
            // 
            // TName
            // 
            this.TName.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TName.BackColor = System.Drawing.Color.LemonChiffon;
            this.TName.Border.Class = "TextBoxBorder";
            this.TName.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TName.Location = new System.Drawing.Point(110, 12);
            this.TName.MaxLength = 200;
            this.TName.Name = "TName";
            this.TName.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TName.Size = new System.Drawing.Size(538, 20);
            this.TName.TabIndex = 2;
            this.TName.TypeAll = fensaro.TypeAll.Text;
            this.TName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TSharh
            // 
            this.TSharh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh.BackColor = System.Drawing.Color.White;
            this.TSharh.Border.Class = "TextBoxBorder";
            this.TSharh.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharh.Location = new System.Drawing.Point(110, 36);
            this.TSharh.MaxLength = 200;
            this.TSharh.Name = "TSharh";
            this.TSharh.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TSharh.Size = new System.Drawing.Size(752, 20);
            this.TSharh.TabIndex = 3;
            this.TSharh.TypeAll = fensaro.TypeAll.Text;
            this.TSharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
            // 
            // labelX15
            // 
            this.labelX15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX15.AutoSize = true;
            this.labelX15.BackColor = System.Drawing.Color.Transparent;
            this.labelX15.Location = new System.Drawing.Point(654, 15);
            this.labelX15.Name = "labelX15";
            this.labelX15.Size = new System.Drawing.Size(15, 15);
            this.labelX15.TabIndex = 221;
            this.labelX15.Text = "نام";
            // 
            // labelX9
            // 
            this.labelX9.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.Location = new System.Drawing.Point(880, 39);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new System.Drawing.Size(24, 15);
            this.labelX9.TabIndex = 215;
            this.labelX9.Text = "شرح";
            // 
            // tabItem3
            // 
            this.tabItem3.AttachedControl = this.tabControlPanel3;
            this.tabItem3.Name = "tabItem3";
            this.tabItem3.Text = "لیست ضریب";
            // 
            // tabItem1
            // 
            this.tabItem1.AttachedControl = this.tabControlPanel1;
            this.tabItem1.Name = "tabItem1";
            this.tabItem1.Text = "لیست ضریب ";
            // 
            // tabControlPanel5
            // 
            this.tabControlPanel5.Controls.Add(this.DgDaftarche);
            this.tabControlPanel5.Controls.Add(this.tabControl4);
            this.tabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel5.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel5.Name = "tabControlPanel5";
            this.tabControlPanel5.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel5.Size = new System.Drawing.Size(1028, 639);
            this.tabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel5.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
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
            this.DgDaftarche.Font = new System.Drawing.Font("A1Tahoma", 8.25F);
            this.DgDaftarche.GroupByBoxVisible = false;
            this.DgDaftarche.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgDaftarche.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgDaftarche.Location = new System.Drawing.Point(1, 1);
            this.DgDaftarche.Name = "DgDaftarche";
            this.DgDaftarche.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgDaftarche.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgDaftarche.ScrollBarWidth = 17;
            this.DgDaftarche.Size = new System.Drawing.Size(1026, 563);
            this.DgDaftarche.TabIndex = 193;
            this.DgDaftarche.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgDaftarche.MouseDown += new System.Windows.Forms.MouseEventHandler(this.DgDaftarche_MouseDown);
            this.DgDaftarche.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgDaftarche_KeyUp);
            // 
            // tabControl4
            // 
            this.tabControl4.CanReorderTabs = true;
            this.tabControl4.Controls.Add(this.tabControlPanel6);
            this.tabControl4.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl4.Location = new System.Drawing.Point(1, 564);
            this.tabControl4.Name = "tabControl4";
            this.tabControl4.SelectedTabFont = new System.Drawing.Font("A1Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl4.SelectedTabIndex = 0;
            this.tabControl4.Size = new System.Drawing.Size(1026, 74);
            this.tabControl4.TabIndex = 198;
            this.tabControl4.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl4.Tabs.Add(this.tabItem6);
            this.tabControl4.TabsVisible = false;
            this.tabControl4.Text = "tabControl4";
            // 
            // tabControlPanel6
            // 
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
            this.tabControlPanel6.Size = new System.Drawing.Size(1026, 48);
            this.tabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel6.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel6.Style.GradientAngle = 90;
            this.tabControlPanel6.TabIndex = 1;
            this.tabControlPanel6.TabItem = this.tabItem6;
            // 
            // TIdD
            // 
            this.TIdD.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdD.BackColor = System.Drawing.Color.White;
            this.TIdD.Border.Class = "TextBoxBorder";
            this.TIdD.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TIdD.Location = new System.Drawing.Point(934, 4);
            this.TIdD.MaxLength = 10;
            this.TIdD.Name = "TIdD";
            this.TIdD.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TIdD.Size = new System.Drawing.Size(48, 20);
            this.TIdD.TabIndex = 230;
            this.TIdD.TypeAll = fensaro.TypeAll.integer;
            this.TIdD.Visible = false;
            this.TIdD.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdD.TextChanged += new System.EventHandler(this.TIdD_TextChanged);
            // 
            // labelX2
            // 
            this.labelX2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX2.AutoSize = true;
            this.labelX2.BackColor = System.Drawing.Color.Transparent;
            this.labelX2.Location = new System.Drawing.Point(212, 2);
            this.labelX2.Name = "labelX2";
            this.labelX2.Size = new System.Drawing.Size(13, 15);
            this.labelX2.TabIndex = 221;
            this.labelX2.Text = "%";
            // 
            // TTaMetrajh
            // 
            this.TTaMetrajh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TTaMetrajh.BackColor = System.Drawing.Color.LemonChiffon;
            this.TTaMetrajh.Border.Class = "TextBoxBorder";
            this.TTaMetrajh.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TTaMetrajh.Location = new System.Drawing.Point(407, 1);
            this.TTaMetrajh.MaxLength = 9;
            this.TTaMetrajh.Name = "TTaMetrajh";
            this.TTaMetrajh.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TTaMetrajh.Size = new System.Drawing.Size(137, 20);
            this.TTaMetrajh.TabIndex = 2;
            this.TTaMetrajh.TypeAll = fensaro.TypeAll.integer;
            this.TTaMetrajh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TTaMetrajh.WatermarkText = "متر مربع";
            // 
            // labelX8
            // 
            this.labelX8.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX8.AutoSize = true;
            this.labelX8.BackColor = System.Drawing.Color.Transparent;
            this.labelX8.Location = new System.Drawing.Point(550, 2);
            this.labelX8.Name = "labelX8";
            this.labelX8.Size = new System.Drawing.Size(32, 15);
            this.labelX8.TabIndex = 219;
            this.labelX8.Text = "تا متراژ";
            // 
            // TAzMetrajh
            // 
            this.TAzMetrajh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TAzMetrajh.BackColor = System.Drawing.Color.LemonChiffon;
            this.TAzMetrajh.Border.Class = "TextBoxBorder";
            this.TAzMetrajh.Enabled = false;
            this.TAzMetrajh.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TAzMetrajh.Location = new System.Drawing.Point(640, 1);
            this.TAzMetrajh.MaxLength = 9;
            this.TAzMetrajh.Name = "TAzMetrajh";
            this.TAzMetrajh.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TAzMetrajh.Size = new System.Drawing.Size(137, 20);
            this.TAzMetrajh.TabIndex = 1;
            this.TAzMetrajh.TypeAll = fensaro.TypeAll.integer;
            this.TAzMetrajh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TAzMetrajh.WatermarkText = "متر مربع";
            // 
            // labelX7
            // 
            this.labelX7.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX7.AutoSize = true;
            this.labelX7.BackColor = System.Drawing.Color.Transparent;
            this.labelX7.Location = new System.Drawing.Point(783, 2);
            this.labelX7.Name = "labelX7";
            this.labelX7.Size = new System.Drawing.Size(32, 15);
            this.labelX7.TabIndex = 217;
            this.labelX7.Text = "از متراژ";
            // 
            // TSharhlist
            // 
            this.TSharhlist.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhlist.BackColor = System.Drawing.Color.White;
            this.TSharhlist.Border.Class = "TextBoxBorder";
            this.TSharhlist.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharhlist.Location = new System.Drawing.Point(212, 27);
            this.TSharhlist.MaxLength = 200;
            this.TSharhlist.Name = "TSharhlist";
            this.TSharhlist.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TSharhlist.Size = new System.Drawing.Size(565, 20);
            this.TSharhlist.TabIndex = 4;
            this.TSharhlist.TypeAll = fensaro.TypeAll.Text;
            this.TSharhlist.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharhlist.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharhlist_KeyDown);
            // 
            // labelX4
            // 
            this.labelX4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX4.AutoSize = true;
            this.labelX4.BackColor = System.Drawing.Color.Transparent;
            this.labelX4.Location = new System.Drawing.Point(791, 28);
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
            this.TDarsad.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDarsad.Location = new System.Drawing.Point(229, 1);
            this.TDarsad.MaxLength = 6;
            this.TDarsad.Name = "TDarsad";
            this.TDarsad.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TDarsad.ShortcutsEnabled = false;
            this.TDarsad.Size = new System.Drawing.Size(59, 20);
            this.TDarsad.TabIndex = 3;
            this.TDarsad.TypeAll = fensaro.TypeAll.Text;
            this.TDarsad.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDarsad.Leave += new System.EventHandler(this.TDarsad_Leave);
            this.TDarsad.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TDarsad_KeyPress);
            // 
            // labelX6
            // 
            this.labelX6.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX6.AutoSize = true;
            this.labelX6.BackColor = System.Drawing.Color.Transparent;
            this.labelX6.Location = new System.Drawing.Point(294, 2);
            this.labelX6.Name = "labelX6";
            this.labelX6.Size = new System.Drawing.Size(57, 15);
            this.labelX6.TabIndex = 209;
            this.labelX6.Text = "درصد اضافی";
            // 
            // tabItem6
            // 
            this.tabItem6.AttachedControl = this.tabControlPanel6;
            this.tabItem6.Name = "tabItem6";
            this.tabItem6.Text = "مازاد متراژ پایه";
            // 
            // tabItem5
            // 
            this.tabItem5.AttachedControl = this.tabControlPanel5;
            this.tabItem5.Name = "tabItem5";
            this.tabItem5.Text = "ضریب";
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
            this.TitleLabel.Font = new System.Drawing.Font("A1Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.TitleLabel.Name = "TitleLabel";
            this.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.TitleLabel.Size = new System.Drawing.Size(1012, 14);
            this.TitleLabel.Text = resources.GetString("TitleLabel.Text");
            this.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // OfficeFormAdorner1
            // 
            this.OfficeFormAdorner1.DocumentName = "                                                                                                                ضریب اراضی";
            this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black;
            this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
            // 
            // Frm_AR_Am_Arse_Darsada
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1028, 690);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("A1Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "Frm_AR_Am_Arse_Darsada";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ضریب اراضی";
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

        internal DevComponents.DotNetBar.PanelEx PanelEx1;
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
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel1;
        private DevComponents.DotNetBar.TabItem tabItem1;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel5;
        private DevComponents.DotNetBar.TabControl tabControl4;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel6;
        internal fensaro.TextboxX_fensaroAll TTaMetrajh;
        internal DevComponents.DotNetBar.LabelX labelX8;
        internal fensaro.TextboxX_fensaroAll TAzMetrajh;
        internal DevComponents.DotNetBar.LabelX labelX7;
        internal fensaro.TextboxX_fensaroAll TSharhlist;
        internal DevComponents.DotNetBar.LabelX labelX4;
        internal fensaro.TextboxX_fensaroAll TDarsad;
        internal DevComponents.DotNetBar.LabelX labelX6;
        private DevComponents.DotNetBar.TabItem tabItem6;
        internal Janus.Windows.GridEX.GridEX DgDaftarche;
        private DevComponents.DotNetBar.TabItem tabItem5;
        internal DevComponents.DotNetBar.LabelX labelX2;
        internal Janus.Windows.GridEX.GridEX Dg;
        private DevComponents.DotNetBar.TabControl tabControl2;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel3;
        internal fensaro.TextboxX_fensaroAll TName;
        internal fensaro.TextboxX_fensaroAll TSharh;
        internal DevComponents.DotNetBar.LabelX labelX15;
        internal DevComponents.DotNetBar.LabelX labelX9;
        private DevComponents.DotNetBar.TabItem tabItem3;
        internal fensaro.TextboxX_fensaroAll TId;
        internal fensaro.TextboxX_fensaroAll TIdD;
        private System.Windows.Forms.ToolStripLabel TitleLabel;
        private System.Windows.Forms.ToolStripButton ExportExcelButton;
        internal DevComponents.DotNetBar.LabelX labelX1;
        public DevComponents.DotNetBar.TabControl tab1;
        internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
    }
}
