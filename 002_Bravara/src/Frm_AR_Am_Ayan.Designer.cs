namespace Bravara
{
    partial class Frm_AR_Am_Ayan
    {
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
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Am_Ayan));
            Janus.Windows.GridEX.GridEXLayout DgDaftarche_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout DgArshS_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.tab1 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel2 = new DevComponents.DotNetBar.TabControlPanel();
            this.DgDaftarche = new Janus.Windows.GridEX.GridEX();
            this.tabControl3 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel4 = new DevComponents.DotNetBar.TabControlPanel();
            this.TIdD = new fensaro.TextboxX_fensaroAll();
            this.labelX4 = new DevComponents.DotNetBar.LabelX();
            this.TSharhD = new fensaro.TextboxX_fensaroAll();
            this.labelX2 = new DevComponents.DotNetBar.LabelX();
            this.TMablagh = new fensaro.TextboxX_fensaroAll();
            this.labelX9 = new DevComponents.DotNetBar.LabelX();
            this.TNameSakhteman = new fensaro.TextboxX_fensaroAll();
            this.TIdSakhteman = new fensaro.TextboxX_fensaroAll();
            this.labelX16 = new DevComponents.DotNetBar.LabelX();
            this.tabItem4 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabItem2 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabControlPanel1 = new DevComponents.DotNetBar.TabControlPanel();
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.tabControl2 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel3 = new DevComponents.DotNetBar.TabControlPanel();
            this.TId = new fensaro.TextboxX_fensaroAll();
            this.TDateEtebar = new fensaro.TextboxX_fensaroAll();
            this.labelX6 = new DevComponents.DotNetBar.LabelX();
            this.TdateEjra = new fensaro.TextboxX_fensaroAll();
            this.labelX5 = new DevComponents.DotNetBar.LabelX();
            this.TDateSodur = new fensaro.TextboxX_fensaroAll();
            this.labelX1 = new DevComponents.DotNetBar.LabelX();
            this.TName = new fensaro.TextboxX_fensaroAll();
            this.TSharh = new fensaro.TextboxX_fensaroAll();
            this.labelX15 = new DevComponents.DotNetBar.LabelX();
            this.labelX3 = new DevComponents.DotNetBar.LabelX();
            this.tabItem3 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabItem1 = new DevComponents.DotNetBar.TabItem(this.components);
            this.tabControlPanel5 = new DevComponents.DotNetBar.TabControlPanel();
            this.tabControl1 = new DevComponents.DotNetBar.TabControl();
            this.tabControlPanel6 = new DevComponents.DotNetBar.TabControlPanel();
            this.TIdS = new fensaro.TextboxX_fensaroAll();
            this.labelX7 = new DevComponents.DotNetBar.LabelX();
            this.comboBoxEx3 = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.comboItem12 = new DevComponents.Editors.ComboItem();
            this.comboItem15 = new DevComponents.Editors.ComboItem();
            this.comboItem24 = new DevComponents.Editors.ComboItem();
            this.comboItem25 = new DevComponents.Editors.ComboItem();
            this.labelX12 = new DevComponents.DotNetBar.LabelX();
            this.labelX11 = new DevComponents.DotNetBar.LabelX();
            this.TIdSakhteman1 = new fensaro.TextboxX_fensaroAll();
            this.TNameSakhteman1 = new fensaro.TextboxX_fensaroAll();
            this.TMablagh1 = new fensaro.TextboxX_fensaroAll();
            this.labelX8 = new DevComponents.DotNetBar.LabelX();
            this.labelX13 = new DevComponents.DotNetBar.LabelX();
            this.TSharhD1 = new fensaro.TextboxX_fensaroAll();
            this.tabItem6 = new DevComponents.DotNetBar.TabItem(this.components);
            this.DgArshS = new Janus.Windows.GridEX.GridEX();
            this.tabItem5 = new DevComponents.DotNetBar.TabItem(this.components);
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.SaveButton = new System.Windows.Forms.ToolStripButton();
            this.EditButton = new System.Windows.Forms.ToolStripButton();
            this.DeleteButton = new System.Windows.Forms.ToolStripButton();
            this.NewButton = new System.Windows.Forms.ToolStripButton();
            this.PrintToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.ExportexcelButton = new System.Windows.Forms.ToolStripButton();
            this.BindingNavigatorSeparator1 = new System.Windows.Forms.ToolStripSeparator();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.TitleLabel = new System.Windows.Forms.ToolStripLabel();
            this.toolStripButton1 = new System.Windows.Forms.ToolStripButton();
            this.PanelEx1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.tab1)).BeginInit();
            this.tab1.SuspendLayout();
            this.tabControlPanel2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgDaftarche)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl3)).BeginInit();
            this.tabControl3.SuspendLayout();
            this.tabControlPanel4.SuspendLayout();
            this.tabControlPanel1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl2)).BeginInit();
            this.tabControl2.SuspendLayout();
            this.tabControlPanel3.SuspendLayout();
            this.tabControlPanel5.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl1)).BeginInit();
            this.tabControl1.SuspendLayout();
            this.tabControlPanel6.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgArshS)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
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
            // tab1
            // 
            this.tab1.BackColor = System.Drawing.Color.Transparent;
            this.tab1.CanReorderTabs = false;
            this.tab1.Controls.Add(this.tabControlPanel5);
            this.tab1.Controls.Add(this.tabControlPanel1);
            this.tab1.Controls.Add(this.tabControlPanel2);
            this.tab1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tab1.Location = new System.Drawing.Point(0, 25);
            this.tab1.Name = "tab1";
            this.tab1.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tab1.SelectedTabIndex = 0;
            this.tab1.Size = new System.Drawing.Size(1020, 625);
            this.tab1.TabIndex = 188;
            this.tab1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tab1.Tabs.Add(this.tabItem1);
            this.tab1.Tabs.Add(this.tabItem2);
            this.tab1.Tabs.Add(this.tabItem5);
            this.tab1.SelectedTabChanged += new DevComponents.DotNetBar.TabStrip.SelectedTabChangedEventHandler(this.tab1_SelectedTabChanged);
            // 
            // tabControlPanel2
            // 
            this.tabControlPanel2.Controls.Add(this.DgDaftarche);
            this.tabControlPanel2.Controls.Add(this.tabControl3);
            this.tabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel2.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel2.Name = "tabControlPanel2";
            this.tabControlPanel2.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel2.Size = new System.Drawing.Size(1020, 599);
            // 
            // 
            // 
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
            this.DgDaftarche.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgDaftarche.GroupByBoxVisible = false;
            this.DgDaftarche.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgDaftarche.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far;
            this.DgDaftarche.Location = new System.Drawing.Point(1, 1);
            this.DgDaftarche.Name = "DgDaftarche";
            this.DgDaftarche.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgDaftarche.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgDaftarche.ScrollBarWidth = 17;
            this.DgDaftarche.Size = new System.Drawing.Size(1018, 503);
            this.DgDaftarche.TabIndex = 193;
            this.DgDaftarche.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgDaftarche.MouseDown += new System.Windows.Forms.MouseEventHandler(this.DgDaftarche_MouseDown);
            this.DgDaftarche.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgDaftarche_KeyUp);
            // 
            // tabControl3
            // 
            this.tabControl3.CanReorderTabs = true;
            this.tabControl3.Controls.Add(this.tabControlPanel4);
            this.tabControl3.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl3.Location = new System.Drawing.Point(1, 504);
            this.tabControl3.Name = "tabControl3";
            this.tabControl3.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl3.SelectedTabIndex = 0;
            this.tabControl3.Size = new System.Drawing.Size(1018, 94);
            this.tabControl3.TabIndex = 198;
            this.tabControl3.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl3.Tabs.Add(this.tabItem4);
            this.tabControl3.TabsVisible = false;
            this.tabControl3.Text = "tabControl3";
            // 
            // tabControlPanel4
            // 
            this.tabControlPanel4.Controls.Add(this.TIdD);
            this.tabControlPanel4.Controls.Add(this.labelX4);
            this.tabControlPanel4.Controls.Add(this.TSharhD);
            this.tabControlPanel4.Controls.Add(this.labelX2);
            this.tabControlPanel4.Controls.Add(this.TMablagh);
            this.tabControlPanel4.Controls.Add(this.labelX9);
            this.tabControlPanel4.Controls.Add(this.TNameSakhteman);
            this.tabControlPanel4.Controls.Add(this.TIdSakhteman);
            this.tabControlPanel4.Controls.Add(this.labelX16);
            this.tabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel4.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel4.Name = "tabControlPanel4";
            this.tabControlPanel4.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel4.Size = new System.Drawing.Size(1018, 68);
            // 
            // 
            // 
            this.tabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel4.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel4.Style.GradientAngle = 90;
            this.tabControlPanel4.TabIndex = 1;
            this.tabControlPanel4.TabItem = this.tabItem4;
            // 
            // TIdD
            // 
            this.TIdD.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdD.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TIdD.Border.Class = "TextBoxBorder";
            this.TIdD.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdD.Location = new System.Drawing.Point(955, 21);
            this.TIdD.MaxLength = 10;
            this.TIdD.Name = "TIdD";
            this.TIdD.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyrefaal;
            this.TIdD.Size = new System.Drawing.Size(28, 20);
            this.TIdD.TabIndex = 231;
            this.TIdD.TypeAll = fensaro.TypeAll.Adadi;
            this.TIdD.Visible = false;
            this.TIdD.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TIdD.TextChanged += new System.EventHandler(this.TIdD_TextChanged);
            // 
            // labelX4
            // 
            this.labelX4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX4.AutoSize = true;
            this.labelX4.BackColor = System.Drawing.Color.Transparent;
            this.labelX4.Location = new System.Drawing.Point(562, 25);
            this.labelX4.Name = "labelX4";
            this.labelX4.Size = new System.Drawing.Size(54, 15);
            this.labelX4.TabIndex = 230;
            this.labelX4.Text = "هر متر مربع";
            // 
            // TSharhD
            // 
            this.TSharhD.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhD.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TSharhD.Border.Class = "TextBoxBorder";
            this.TSharhD.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharhD.Location = new System.Drawing.Point(189, 46);
            this.TSharhD.MaxLength = 200;
            this.TSharhD.Name = "TSharhD";
            this.TSharhD.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyrefaal;
            this.TSharhD.Size = new System.Drawing.Size(573, 20);
            this.TSharhD.TabIndex = 3;
            this.TSharhD.TypeAll = fensaro.TypeAll.Matn;
            this.TSharhD.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TSharhD.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharhD_KeyDown);
            // 
            // labelX2
            // 
            this.labelX2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX2.AutoSize = true;
            this.labelX2.BackColor = System.Drawing.Color.Transparent;
            this.labelX2.Location = new System.Drawing.Point(805, 51);
            this.labelX2.Name = "labelX2";
            this.labelX2.Size = new System.Drawing.Size(24, 15);
            this.labelX2.TabIndex = 225;
            this.labelX2.Text = "شرح";
            // 
            // TMablagh
            // 
            this.TMablagh.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMablagh.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TMablagh.Border.Class = "TextBoxBorder";
            this.TMablagh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMablagh.Location = new System.Drawing.Point(622, 23);
            this.TMablagh.MaxLength = 15;
            this.TMablagh.Name = "TMablagh";
            this.TMablagh.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TMablagh.Size = new System.Drawing.Size(140, 20);
            this.TMablagh.TabIndex = 2;
            this.TMablagh.TypeAll = fensaro.TypeAll.Pool;
            this.TMablagh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TMablagh.WatermarkText = "به ریال";
            this.TMablagh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TMablagh_KeyDown);
            // 
            // labelX9
            // 
            this.labelX9.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.Location = new System.Drawing.Point(807, 25);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new System.Drawing.Size(22, 15);
            this.labelX9.TabIndex = 223;
            this.labelX9.Text = "مبلغ";
            // 
            // TNameSakhteman
            // 
            this.TNameSakhteman.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameSakhteman.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TNameSakhteman.Border.Class = "TextBoxBorder";
            this.TNameSakhteman.Enabled = false;
            this.TNameSakhteman.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TNameSakhteman.Location = new System.Drawing.Point(190, -2);
            this.TNameSakhteman.MaxLength = 200;
            this.TNameSakhteman.Name = "TNameSakhteman";
            this.TNameSakhteman.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TNameSakhteman.Size = new System.Drawing.Size(470, 20);
            this.TNameSakhteman.TabIndex = 222;
            this.TNameSakhteman.TypeAll = fensaro.TypeAll.Matn;
            this.TNameSakhteman.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // TIdSakhteman
            // 
            this.TIdSakhteman.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdSakhteman.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TIdSakhteman.Border.Class = "TextBoxBorder";
            this.TIdSakhteman.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdSakhteman.Location = new System.Drawing.Point(659, -2);
            this.TIdSakhteman.MaxLength = 9;
            this.TIdSakhteman.Name = "TIdSakhteman";
            this.TIdSakhteman.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TIdSakhteman.Size = new System.Drawing.Size(103, 20);
            this.TIdSakhteman.TabIndex = 1;
            this.TIdSakhteman.TypeAll = fensaro.TypeAll.Adadi;
            this.TIdSakhteman.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TIdSakhteman.WatermarkText = "انتخاب با F1";
            this.TIdSakhteman.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TIdSakhteman_KeyDown);
            this.TIdSakhteman.Leave += new System.EventHandler(this.TIdSakhteman_Leave);
            this.TIdSakhteman.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TIdSakhteman_KeyUp);
            // 
            // labelX16
            // 
            this.labelX16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX16.AutoSize = true;
            this.labelX16.BackColor = System.Drawing.Color.Transparent;
            this.labelX16.Location = new System.Drawing.Point(768, -1);
            this.labelX16.Name = "labelX16";
            this.labelX16.Size = new System.Drawing.Size(61, 15);
            this.labelX16.TabIndex = 219;
            this.labelX16.Text = "نوع ساختمان";
            // 
            // tabItem4
            // 
            this.tabItem4.AttachedControl = this.tabControlPanel4;
            this.tabItem4.Name = "tabItem4";
            this.tabItem4.Text = "ارزش معاملاتی اعیانی";
            // 
            // tabItem2
            // 
            this.tabItem2.AttachedControl = this.tabControlPanel2;
            this.tabItem2.Name = "tabItem2";
            this.tabItem2.Text = "دفترچه ارزش معاملاتی ";
            // 
            // tabControlPanel1
            // 
            this.tabControlPanel1.Controls.Add(this.Dg);
            this.tabControlPanel1.Controls.Add(this.tabControl2);
            this.tabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel1.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel1.Name = "tabControlPanel1";
            this.tabControlPanel1.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel1.Size = new System.Drawing.Size(1020, 599);
            // 
            // 
            // 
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
            this.Dg.Size = new System.Drawing.Size(1018, 472);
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
            this.tabControl2.Location = new System.Drawing.Point(1, 473);
            this.tabControl2.Name = "tabControl2";
            this.tabControl2.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl2.SelectedTabIndex = 0;
            this.tabControl2.Size = new System.Drawing.Size(1018, 125);
            this.tabControl2.TabIndex = 200;
            this.tabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl2.Tabs.Add(this.tabItem3);
            this.tabControl2.TabsVisible = false;
            this.tabControl2.Text = "tabControl2";
            // 
            // tabControlPanel3
            // 
            this.tabControlPanel3.Controls.Add(this.TId);
            this.tabControlPanel3.Controls.Add(this.TDateEtebar);
            this.tabControlPanel3.Controls.Add(this.labelX6);
            this.tabControlPanel3.Controls.Add(this.TdateEjra);
            this.tabControlPanel3.Controls.Add(this.labelX5);
            this.tabControlPanel3.Controls.Add(this.TDateSodur);
            this.tabControlPanel3.Controls.Add(this.labelX1);
            this.tabControlPanel3.Controls.Add(this.TName);
            this.tabControlPanel3.Controls.Add(this.TSharh);
            this.tabControlPanel3.Controls.Add(this.labelX15);
            this.tabControlPanel3.Controls.Add(this.labelX3);
            this.tabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel3.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel3.Name = "tabControlPanel3";
            this.tabControlPanel3.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel3.Size = new System.Drawing.Size(1018, 99);
            // 
            // 
            // 
            this.tabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel3.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel3.Style.GradientAngle = 90;
            this.tabControlPanel3.TabIndex = 1;
            this.tabControlPanel3.TabItem = this.tabItem3;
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
            this.TId.Location = new System.Drawing.Point(979, 19);
            this.TId.MaxLength = 10;
            this.TId.Name = "TId";
            this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyrefaal;
            this.TId.Size = new System.Drawing.Size(28, 20);
            this.TId.TabIndex = 229;
            this.TId.TypeAll = fensaro.TypeAll.Adadi;
            this.TId.Visible = false;
            this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TId.TextChanged += new System.EventHandler(this.TId_TextChanged);
            // 
            // TDateEtebar
            // 
            this.TDateEtebar.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateEtebar.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TDateEtebar.Border.Class = "TextBoxBorder";
            this.TDateEtebar.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateEtebar.Location = new System.Drawing.Point(106, 46);
            this.TDateEtebar.MaxLength = 10;
            this.TDateEtebar.Name = "TDateEtebar";
            this.TDateEtebar.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyrefaal;
            this.TDateEtebar.Size = new System.Drawing.Size(94, 20);
            this.TDateEtebar.TabIndex = 4;
            this.TDateEtebar.TypeAll = fensaro.TypeAll.Tarikh;
            this.TDateEtebar.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX6
            // 
            this.labelX6.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX6.AutoSize = true;
            this.labelX6.BackColor = System.Drawing.Color.Transparent;
            this.labelX6.Location = new System.Drawing.Point(206, 47);
            this.labelX6.Name = "labelX6";
            this.labelX6.Size = new System.Drawing.Size(50, 15);
            this.labelX6.TabIndex = 227;
            this.labelX6.Text = "تاریخ اعتبار";
            // 
            // TdateEjra
            // 
            this.TdateEjra.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TdateEjra.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TdateEjra.Border.Class = "TextBoxBorder";
            this.TdateEjra.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TdateEjra.Location = new System.Drawing.Point(404, 46);
            this.TdateEjra.MaxLength = 10;
            this.TdateEjra.Name = "TdateEjra";
            this.TdateEjra.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TdateEjra.Size = new System.Drawing.Size(94, 20);
            this.TdateEjra.TabIndex = 3;
            this.TdateEjra.TypeAll = fensaro.TypeAll.Tarikh;
            this.TdateEjra.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX5
            // 
            this.labelX5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX5.AutoSize = true;
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.Location = new System.Drawing.Point(504, 47);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(43, 15);
            this.labelX5.TabIndex = 225;
            this.labelX5.Text = "تاریخ اجرا";
            // 
            // TDateSodur
            // 
            this.TDateSodur.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateSodur.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TDateSodur.Border.Class = "TextBoxBorder";
            this.TDateSodur.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateSodur.Location = new System.Drawing.Point(764, 46);
            this.TDateSodur.MaxLength = 10;
            this.TDateSodur.Name = "TDateSodur";
            this.TDateSodur.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TDateSodur.Size = new System.Drawing.Size(94, 20);
            this.TDateSodur.TabIndex = 2;
            this.TDateSodur.TypeAll = fensaro.TypeAll.Tarikh;
            this.TDateSodur.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX1
            // 
            this.labelX1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX1.AutoSize = true;
            this.labelX1.BackColor = System.Drawing.Color.Transparent;
            this.labelX1.Location = new System.Drawing.Point(864, 47);
            this.labelX1.Name = "labelX1";
            this.labelX1.Size = new System.Drawing.Size(48, 15);
            this.labelX1.TabIndex = 223;
            this.labelX1.Text = "تاریخ صدور";
            // 
            // TName
            // 
            this.TName.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TName.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TName.Border.Class = "TextBoxBorder";
            this.TName.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TName.Location = new System.Drawing.Point(106, 20);
            this.TName.MaxLength = 200;
            this.TName.Name = "TName";
            this.TName.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TName.Size = new System.Drawing.Size(752, 20);
            this.TName.TabIndex = 1;
            this.TName.TypeAll = fensaro.TypeAll.Matn;
            this.TName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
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
            this.TSharh.Location = new System.Drawing.Point(106, 72);
            this.TSharh.MaxLength = 200;
            this.TSharh.Name = "TSharh";
            this.TSharh.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyrefaal;
            this.TSharh.Size = new System.Drawing.Size(752, 20);
            this.TSharh.TabIndex = 5;
            this.TSharh.TypeAll = fensaro.TypeAll.Matn;
            this.TSharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TSharh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
            // 
            // labelX15
            // 
            this.labelX15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX15.AutoSize = true;
            this.labelX15.BackColor = System.Drawing.Color.Transparent;
            this.labelX15.Location = new System.Drawing.Point(897, 21);
            this.labelX15.Name = "labelX15";
            this.labelX15.Size = new System.Drawing.Size(15, 15);
            this.labelX15.TabIndex = 221;
            this.labelX15.Text = "نام";
            // 
            // labelX3
            // 
            this.labelX3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.Location = new System.Drawing.Point(888, 73);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(24, 15);
            this.labelX3.TabIndex = 215;
            this.labelX3.Text = "شرح";
            // 
            // tabItem3
            // 
            this.tabItem3.AttachedControl = this.tabControlPanel3;
            this.tabItem3.Name = "tabItem3";
            this.tabItem3.Text = "لیست ارزش معاملاتی ";
            // 
            // tabItem1
            // 
            this.tabItem1.AttachedControl = this.tabControlPanel1;
            this.tabItem1.Name = "tabItem1";
            this.tabItem1.Text = "لیست ارزش معاملاتی";
            // 
            // tabControlPanel5
            // 
            this.tabControlPanel5.Controls.Add(this.tabControl1);
            this.tabControlPanel5.Controls.Add(this.DgArshS);
            this.tabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel5.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel5.Name = "tabControlPanel5";
            this.tabControlPanel5.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel5.Size = new System.Drawing.Size(1020, 599);
            // 
            // 
            // 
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
            // tabControl1
            // 
            this.tabControl1.CanReorderTabs = true;
            this.tabControl1.Controls.Add(this.tabControlPanel6);
            this.tabControl1.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl1.Location = new System.Drawing.Point(1, 450);
            this.tabControl1.Name = "tabControl1";
            this.tabControl1.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl1.SelectedTabIndex = 0;
            this.tabControl1.Size = new System.Drawing.Size(1018, 148);
            this.tabControl1.TabIndex = 301;
            this.tabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl1.Tabs.Add(this.tabItem6);
            this.tabControl1.TabsVisible = false;
            this.tabControl1.Text = "tabControl1";
            // 
            // tabControlPanel6
            // 
            this.tabControlPanel6.Controls.Add(this.TIdS);
            this.tabControlPanel6.Controls.Add(this.labelX7);
            this.tabControlPanel6.Controls.Add(this.comboBoxEx3);
            this.tabControlPanel6.Controls.Add(this.labelX12);
            this.tabControlPanel6.Controls.Add(this.labelX11);
            this.tabControlPanel6.Controls.Add(this.TIdSakhteman1);
            this.tabControlPanel6.Controls.Add(this.TNameSakhteman1);
            this.tabControlPanel6.Controls.Add(this.TMablagh1);
            this.tabControlPanel6.Controls.Add(this.labelX8);
            this.tabControlPanel6.Controls.Add(this.labelX13);
            this.tabControlPanel6.Controls.Add(this.TSharhD1);
            this.tabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel6.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel6.Name = "tabControlPanel6";
            this.tabControlPanel6.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel6.Size = new System.Drawing.Size(1018, 122);
            // 
            // 
            // 
            this.tabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel6.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel6.Style.GradientAngle = 90;
            this.tabControlPanel6.TabIndex = 1;
            // 
            // TIdS
            // 
            this.TIdS.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdS.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TIdS.Border.Class = "TextBoxBorder";
            this.TIdS.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdS.Location = new System.Drawing.Point(955, 48);
            this.TIdS.MaxLength = 10;
            this.TIdS.Name = "TIdS";
            this.TIdS.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyrefaal;
            this.TIdS.Size = new System.Drawing.Size(28, 20);
            this.TIdS.TabIndex = 231;
            this.TIdS.TypeAll = fensaro.TypeAll.Adadi;
            this.TIdS.Visible = false;
            this.TIdS.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TIdS.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TIdS_KeyDown);
            this.TIdS.TextChanged += new System.EventHandler(this.TIdS_TextChanged);
            // 
            // labelX7
            // 
            this.labelX7.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX7.AutoSize = true;
            this.labelX7.BackColor = System.Drawing.Color.Transparent;
            this.labelX7.Location = new System.Drawing.Point(92, 55);
            this.labelX7.Name = "labelX7";
            this.labelX7.Size = new System.Drawing.Size(54, 15);
            this.labelX7.TabIndex = 230;
            this.labelX7.Text = "هر متر مربع";
            // 
            // comboBoxEx3
            // 
            this.comboBoxEx3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx3.DisplayMember = "Text";
            this.comboBoxEx3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboBoxEx3.FormattingEnabled = true;
            this.comboBoxEx3.ItemHeight = 14;
            this.comboBoxEx3.Items.AddRange(new object[] {
            this.comboItem12,
            this.comboItem15,
            this.comboItem24,
            this.comboItem25});
            this.comboBoxEx3.Location = new System.Drawing.Point(96, 26);
            this.comboBoxEx3.Name = "comboBoxEx3";
            this.comboBoxEx3.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx3.Size = new System.Drawing.Size(781, 20);
            this.comboBoxEx3.TabIndex = 1;
            this.comboBoxEx3.KeyDown += new System.Windows.Forms.KeyEventHandler(this.comboBoxEx3_KeyDown);
            // 
            // comboItem12
            // 
            this.comboItem12.Text = "تجاری";
            this.comboItem12.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem12.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem15
            // 
            this.comboItem15.Text = "مسکونی و اداری";
            this.comboItem15.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem15.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem24
            // 
            this.comboItem24.Text = "صنعتی - کارگاهی- خدماتی- آموزشی- بهداشتی- درمانی- تفریحی- ورزشی- فرهنگی- هتلداری- گردش" +
                "گری- حمل ونقل – انبار- پارکینگ عمومی ( توقفگاه ) و...";
            this.comboItem24.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem24.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem25
            // 
            this.comboItem25.Text = "کشاورزی ( دامداری ، دامپروری ، پرورش طیور و آبزیان ، پرورش گل وگیاه و....";
            this.comboItem25.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem25.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX12
            // 
            this.labelX12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX12.AutoSize = true;
            this.labelX12.BackColor = System.Drawing.Color.Transparent;
            this.labelX12.Location = new System.Drawing.Point(914, 28);
            this.labelX12.Name = "labelX12";
            this.labelX12.Size = new System.Drawing.Size(31, 15);
            this.labelX12.TabIndex = 300;
            this.labelX12.Text = "کاربری";
            // 
            // labelX11
            // 
            this.labelX11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX11.AutoSize = true;
            this.labelX11.BackColor = System.Drawing.Color.Transparent;
            this.labelX11.Location = new System.Drawing.Point(883, 53);
            this.labelX11.Name = "labelX11";
            this.labelX11.Size = new System.Drawing.Size(61, 15);
            this.labelX11.TabIndex = 293;
            this.labelX11.Text = "نوع ساختمان";
            // 
            // TIdSakhteman1
            // 
            this.TIdSakhteman1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdSakhteman1.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TIdSakhteman1.Border.Class = "TextBoxBorder";
            this.TIdSakhteman1.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdSakhteman1.Location = new System.Drawing.Point(774, 53);
            this.TIdSakhteman1.MaxLength = 150;
            this.TIdSakhteman1.Name = "TIdSakhteman1";
            this.TIdSakhteman1.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TIdSakhteman1.ReadOnly = true;
            this.TIdSakhteman1.Size = new System.Drawing.Size(103, 20);
            this.TIdSakhteman1.TabIndex = 2;
            this.TIdSakhteman1.TypeAll = fensaro.TypeAll.AdadTarikh;
            this.TIdSakhteman1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TIdSakhteman1.WatermarkText = "انتخاب با F1";
            this.TIdSakhteman1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TIdSakhteman1_KeyDown);
            // 
            // TNameSakhteman1
            // 
            this.TNameSakhteman1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameSakhteman1.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TNameSakhteman1.Border.Class = "TextBoxBorder";
            this.TNameSakhteman1.Enabled = false;
            this.TNameSakhteman1.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TNameSakhteman1.Location = new System.Drawing.Point(396, 53);
            this.TNameSakhteman1.MaxLength = 3;
            this.TNameSakhteman1.Name = "TNameSakhteman1";
            this.TNameSakhteman1.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TNameSakhteman1.Size = new System.Drawing.Size(381, 20);
            this.TNameSakhteman1.TabIndex = 295;
            this.TNameSakhteman1.TypeAll = fensaro.TypeAll.AdadTarikh;
            this.TNameSakhteman1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // TMablagh1
            // 
            this.TMablagh1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMablagh1.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TMablagh1.Border.Class = "TextBoxBorder";
            this.TMablagh1.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMablagh1.Location = new System.Drawing.Point(152, 54);
            this.TMablagh1.MaxLength = 15;
            this.TMablagh1.Name = "TMablagh1";
            this.TMablagh1.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TMablagh1.Size = new System.Drawing.Size(140, 20);
            this.TMablagh1.TabIndex = 3;
            this.TMablagh1.TypeAll = fensaro.TypeAll.Pool;
            this.TMablagh1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TMablagh1.WatermarkText = "به ریال";
            // 
            // labelX8
            // 
            this.labelX8.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX8.AutoSize = true;
            this.labelX8.BackColor = System.Drawing.Color.Transparent;
            this.labelX8.Location = new System.Drawing.Point(921, 80);
            this.labelX8.Name = "labelX8";
            this.labelX8.Size = new System.Drawing.Size(24, 15);
            this.labelX8.TabIndex = 296;
            this.labelX8.Text = "شرح";
            // 
            // labelX13
            // 
            this.labelX13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX13.AutoSize = true;
            this.labelX13.BackColor = System.Drawing.Color.Transparent;
            this.labelX13.Location = new System.Drawing.Point(337, 55);
            this.labelX13.Name = "labelX13";
            this.labelX13.Size = new System.Drawing.Size(22, 15);
            this.labelX13.TabIndex = 223;
            this.labelX13.Text = "مبلغ";
            // 
            // TSharhD1
            // 
            this.TSharhD1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhD1.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TSharhD1.Border.Class = "TextBoxBorder";
            this.TSharhD1.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharhD1.Location = new System.Drawing.Point(96, 80);
            this.TSharhD1.MaxLength = 150;
            this.TSharhD1.Name = "TSharhD1";
            this.TSharhD1.NoeEjbariAll = fensaro.NoeEjbariAll.Gheyrefaal;
            this.TSharhD1.Size = new System.Drawing.Size(781, 20);
            this.TSharhD1.TabIndex = 4;
            this.TSharhD1.TypeAll = fensaro.TypeAll.AdadTarikh;
            this.TSharhD1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // tabItem6
            // 
            this.tabItem6.AttachedControl = this.tabControlPanel6;
            this.tabItem6.Name = "tabItem6";
            this.tabItem6.Text = "ارزش معاملاتی ساختمان";
            // 
            // DgArshS
            // 
            this.DgArshS.AlternatingColors = true;
            this.DgArshS.BackColor = System.Drawing.Color.WhiteSmoke;
            DgArshS_DesignTimeLayout.LayoutString = resources.GetString("DgArshS_DesignTimeLayout.LayoutString");
            this.DgArshS.DesignTimeLayout = DgArshS_DesignTimeLayout;
            this.DgArshS.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgArshS.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgArshS.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgArshS.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgArshS.GroupByBoxVisible = false;
            this.DgArshS.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgArshS.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far;
            this.DgArshS.Location = new System.Drawing.Point(1, 1);
            this.DgArshS.Name = "DgArshS";
            this.DgArshS.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgArshS.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgArshS.ScrollBarWidth = 17;
            this.DgArshS.Size = new System.Drawing.Size(1018, 597);
            this.DgArshS.TabIndex = 298;
            this.DgArshS.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgArshS.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgArshS_MouseUp);
            this.DgArshS.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgArshS_KeyUp);
            // 
            // tabItem5
            // 
            this.tabItem5.AttachedControl = this.tabControlPanel5;
            this.tabItem5.Name = "tabItem5";
            this.tabItem5.Text = "ارزش معاملاتی ساختمان";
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
            this.ExportexcelButton,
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
            this.BindingNavigator1.Size = new System.Drawing.Size(1020, 25);
            this.BindingNavigator1.TabIndex = 89898;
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
            // ExportexcelButton
            // 
            this.ExportexcelButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.ExportexcelButton.Image = global::Bravara.Properties.Resources.Export_Excel32;
            this.ExportexcelButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ExportexcelButton.Name = "ExportexcelButton";
            this.ExportexcelButton.Size = new System.Drawing.Size(23, 22);
            this.ExportexcelButton.Text = "ارسال به ایکسل";
            this.ExportexcelButton.Click += new System.EventHandler(this.ExportexcelButton_Click);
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
            this.TitleLabel.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
            this.TitleLabel.Name = "TitleLabel";
            this.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.TitleLabel.Size = new System.Drawing.Size(811, 14);
            this.TitleLabel.Text = resources.GetString("TitleLabel.Text");
            this.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
            // 
            // toolStripButton1
            // 
            this.toolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolStripButton1.Image = global::Bravara.Properties.Resources.Copy;
            this.toolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButton1.Name = "toolStripButton1";
            this.toolStripButton1.Size = new System.Drawing.Size(23, 22);
            this.toolStripButton1.Text = "کپی ";
            this.toolStripButton1.Visible = false;
            this.toolStripButton1.Click += new System.EventHandler(this.toolStripButton1_Click);
            // 
            // Frm_AR_Am_Ayan
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1020, 650);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.KeyPreview = true;
            this.Name = "Frm_AR_Am_Ayan";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ارزش معاملاتی ساختمان ها";
            this.Shown += new System.EventHandler(this.Frm_AR_Am_Ayan_Shown);
            this.VisibleChanged += new System.EventHandler(this.Frm_AR_Am_Ayan_VisibleChanged);
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Frm_AR_Am_Ayan_FormClosing);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Frm_AR_Am_Ayan_KeyDown);
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.tab1)).EndInit();
            this.tab1.ResumeLayout(false);
            this.tabControlPanel2.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.DgDaftarche)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl3)).EndInit();
            this.tabControl3.ResumeLayout(false);
            this.tabControlPanel4.ResumeLayout(false);
            this.tabControlPanel4.PerformLayout();
            this.tabControlPanel1.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.tabControl2)).EndInit();
            this.tabControl2.ResumeLayout(false);
            this.tabControlPanel3.ResumeLayout(false);
            this.tabControlPanel3.PerformLayout();
            this.tabControlPanel5.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(this.tabControl1)).EndInit();
            this.tabControl1.ResumeLayout(false);
            this.tabControlPanel6.ResumeLayout(false);
            this.tabControlPanel6.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.DgArshS)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            this.ResumeLayout(false);

        }

        #endregion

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
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel2;
        internal Janus.Windows.GridEX.GridEX Dg;
        internal Janus.Windows.GridEX.GridEX DgDaftarche;
        private DevComponents.DotNetBar.TabControl tabControl3;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel4;
        internal DevComponents.DotNetBar.LabelX labelX4;
        internal fensaro.TextboxX_fensaroAll TSharhD;
        internal DevComponents.DotNetBar.LabelX labelX2;
        internal fensaro.TextboxX_fensaroAll TMablagh;
        internal DevComponents.DotNetBar.LabelX labelX9;
        internal fensaro.TextboxX_fensaroAll TNameSakhteman;
        internal fensaro.TextboxX_fensaroAll TIdSakhteman;
        internal DevComponents.DotNetBar.LabelX labelX16;
        private DevComponents.DotNetBar.TabItem tabItem4;
        private DevComponents.DotNetBar.TabItem tabItem2;
        private DevComponents.DotNetBar.TabControl tabControl2;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel3;
        internal fensaro.TextboxX_fensaroAll TDateEtebar;
        internal DevComponents.DotNetBar.LabelX labelX6;
        internal fensaro.TextboxX_fensaroAll TdateEjra;
        internal DevComponents.DotNetBar.LabelX labelX5;
        internal fensaro.TextboxX_fensaroAll TDateSodur;
        internal DevComponents.DotNetBar.LabelX labelX1;
        internal fensaro.TextboxX_fensaroAll TName;
        internal fensaro.TextboxX_fensaroAll TSharh;
        internal DevComponents.DotNetBar.LabelX labelX15;
        internal DevComponents.DotNetBar.LabelX labelX3;
        private DevComponents.DotNetBar.TabItem tabItem3;
        internal fensaro.TextboxX_fensaroAll TId;
        internal fensaro.TextboxX_fensaroAll TIdD;
        private System.Windows.Forms.ToolStripLabel TitleLabel;
        private System.Windows.Forms.ToolStripButton ExportexcelButton;
        public DevComponents.DotNetBar.TabControl tab1;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel5;
        private DevComponents.DotNetBar.TabItem tabItem5;
        internal DevComponents.DotNetBar.LabelX labelX12;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx comboBoxEx3;
        internal DevComponents.Editors.ComboItem comboItem12;
        internal DevComponents.Editors.ComboItem comboItem15;
        private DevComponents.Editors.ComboItem comboItem24;
        private DevComponents.Editors.ComboItem comboItem25;
        internal Janus.Windows.GridEX.GridEX DgArshS;
        internal fensaro.TextboxX_fensaroAll TSharhD1;
        internal DevComponents.DotNetBar.LabelX labelX8;
        internal fensaro.TextboxX_fensaroAll TNameSakhteman1;
        internal fensaro.TextboxX_fensaroAll TIdSakhteman1;
        internal DevComponents.DotNetBar.LabelX labelX11;
        private DevComponents.DotNetBar.TabControl tabControl1;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel6;
        internal fensaro.TextboxX_fensaroAll TIdS;
        internal DevComponents.DotNetBar.LabelX labelX7;
        internal fensaro.TextboxX_fensaroAll TMablagh1;
        internal DevComponents.DotNetBar.LabelX labelX13;
        private DevComponents.DotNetBar.TabItem tabItem6;
        private System.Windows.Forms.ToolStripButton toolStripButton1;
        private System.ComponentModel.IContainer components = null;
    }
}
