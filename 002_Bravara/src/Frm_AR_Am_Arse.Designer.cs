namespace Bravara
{
    public partial class Frm_AR_Am_Arse
    {
        /// <summary> 
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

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
        /// Method required for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
                Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
                Janus.Windows.GridEX.GridEXLayout DgDaftarche_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
                System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Am_Arse));
                this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
                this.tab1 = new DevComponents.DotNetBar.TabControl();
                this.tabControlPanel1 = new DevComponents.DotNetBar.TabControlPanel();
                this.Dg = new Janus.Windows.GridEX.GridEX();
                this.ContextMenuStrip1 = new System.Windows.Forms.ContextMenuStrip(this.components);
                this.ToolStripSeparator6 = new System.Windows.Forms.ToolStripSeparator();
                this.ToolStripMenuItem1 = new System.Windows.Forms.ToolStripMenuItem();
                this.toolStripSeparator1 = new System.Windows.Forms.ToolStripSeparator();
                this.toolStripMenuItem2 = new System.Windows.Forms.ToolStripMenuItem();
                this.tabControl2 = new DevComponents.DotNetBar.TabControl();
                this.tabControlPanel3 = new DevComponents.DotNetBar.TabControlPanel();
                this.TNameZarayeb = new fensaro.TextboxX_fensaroAll();
                this.labelX7 = new DevComponents.DotNetBar.LabelX();
                this.TId = new fensaro.TextboxX_fensaroAll();
                this.TDateEtebar = new fensaro.TextboxX_fensaroAll();
                this.labelX6 = new DevComponents.DotNetBar.LabelX();
                this.TDateEjra = new fensaro.TextboxX_fensaroAll();
                this.labelX5 = new DevComponents.DotNetBar.LabelX();
                this.TDatesodur = new fensaro.TextboxX_fensaroAll();
                this.labelX1 = new DevComponents.DotNetBar.LabelX();
                this.TName = new fensaro.TextboxX_fensaroAll();
                this.TSharh = new fensaro.TextboxX_fensaroAll();
                this.labelX15 = new DevComponents.DotNetBar.LabelX();
                this.labelX3 = new DevComponents.DotNetBar.LabelX();
                this.tabItem3 = new DevComponents.DotNetBar.TabItem(this.components);
                this.tabItem1 = new DevComponents.DotNetBar.TabItem(this.components);
                this.tabControlPanel2 = new DevComponents.DotNetBar.TabControlPanel();
                this.DgDaftarche = new Janus.Windows.GridEX.GridEX();
                this.tabControl3 = new DevComponents.DotNetBar.TabControl();
                this.tabControlPanel4 = new DevComponents.DotNetBar.TabControlPanel();
                this.TIdD = new fensaro.TextboxX_fensaroAll();
                this.labelX4 = new DevComponents.DotNetBar.LabelX();
                this.TNameBlok = new fensaro.TextboxX_fensaroAll();
                this.TIdBlok = new fensaro.TextboxX_fensaroAll();
                this.TSharhD = new fensaro.TextboxX_fensaroAll();
                this.labelX2 = new DevComponents.DotNetBar.LabelX();
                this.TMablagh = new fensaro.TextboxX_fensaroAll();
                this.labelX9 = new DevComponents.DotNetBar.LabelX();
                this.TNameZirblok = new fensaro.TextboxX_fensaroAll();
                this.labelX10 = new DevComponents.DotNetBar.LabelX();
                this.TIdZirBlok = new fensaro.TextboxX_fensaroAll();
                this.labelX16 = new DevComponents.DotNetBar.LabelX();
                this.tabItem4 = new DevComponents.DotNetBar.TabItem(this.components);
                this.tabItem2 = new DevComponents.DotNetBar.TabItem(this.components);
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
                this.PanelEx1.SuspendLayout();
                ((System.ComponentModel.ISupportInitialize)(this.tab1)).BeginInit();
                this.tab1.SuspendLayout();
                this.tabControlPanel1.SuspendLayout();
                ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
                this.ContextMenuStrip1.SuspendLayout();
                ((System.ComponentModel.ISupportInitialize)(this.tabControl2)).BeginInit();
                this.tabControl2.SuspendLayout();
                this.tabControlPanel3.SuspendLayout();
                this.tabControlPanel2.SuspendLayout();
                ((System.ComponentModel.ISupportInitialize)(this.DgDaftarche)).BeginInit();
                ((System.ComponentModel.ISupportInitialize)(this.tabControl3)).BeginInit();
                this.tabControl3.SuspendLayout();
                this.tabControlPanel4.SuspendLayout();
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
                this.PanelEx1.Size = new System.Drawing.Size(1004, 611);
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
                this.tab1.Controls.Add(this.tabControlPanel2);
                this.tab1.Controls.Add(this.tabControlPanel1);
                this.tab1.Dock = System.Windows.Forms.DockStyle.Fill;
                this.tab1.Location = new System.Drawing.Point(0, 25);
                this.tab1.Name = "tab1";
                this.tab1.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
                this.tab1.SelectedTabIndex = 0;
                this.tab1.Size = new System.Drawing.Size(1004, 586);
                this.tab1.TabIndex = 187;
                this.tab1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
                this.tab1.Tabs.Add(this.tabItem1);
                this.tab1.Tabs.Add(this.tabItem2);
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
                this.tabControlPanel1.Size = new System.Drawing.Size(1004, 560);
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
                this.Dg.ContextMenuStrip = this.ContextMenuStrip1;
                Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
                this.Dg.DesignTimeLayout = Dg_DesignTimeLayout;
                this.Dg.Dock = System.Windows.Forms.DockStyle.Fill;
                this.Dg.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
                this.Dg.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
                this.Dg.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
                this.Dg.Font = new System.Drawing.Font("Tahoma", 8.25F);
                this.Dg.GroupByBoxVisible = false;
                this.Dg.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
                this.Dg.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
                this.Dg.Location = new System.Drawing.Point(1, 1);
                this.Dg.Name = "Dg";
                this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
                this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
                this.Dg.ScrollBarWidth = 17;
                this.Dg.Size = new System.Drawing.Size(1002, 455);
                this.Dg.TabIndex = 199;
                this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
                this.Dg.DoubleClick += new System.EventHandler(this.Dg_DoubleClick);
                this.Dg.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg_KeyUp);
                this.Dg.MouseDown += new System.Windows.Forms.MouseEventHandler(this.Dg_MouseDown);
                // 
                // ContextMenuStrip1
                // 
                this.ContextMenuStrip1.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
                this.ContextMenuStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
                this.ToolStripSeparator6,
                this.ToolStripMenuItem1,
                this.toolStripSeparator1,
                this.toolStripMenuItem2});
                this.ContextMenuStrip1.Name = "ContextMenuStrip1";
                this.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional;
                this.ContextMenuStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
                this.ContextMenuStrip1.Size = new System.Drawing.Size(156, 60);
                this.ContextMenuStrip1.ItemClicked += new System.Windows.Forms.ToolStripItemClickedEventHandler(this.ContextMenuStrip1_ItemClicked);
                // 
                // ToolStripSeparator6
                // 
                this.ToolStripSeparator6.Name = "ToolStripSeparator6";
                this.ToolStripSeparator6.Size = new System.Drawing.Size(152, 6);
                // 
                // ToolStripMenuItem1
                // 
                this.ToolStripMenuItem1.DoubleClickEnabled = true;
                this.ToolStripMenuItem1.Image = global::Bravara.Properties.Resources.Copy;
                this.ToolStripMenuItem1.Name = "ToolStripMenuItem1";
                this.ToolStripMenuItem1.Size = new System.Drawing.Size(155, 22);
                this.ToolStripMenuItem1.Text = "کپی سطر جاری";
                // 
                // toolStripSeparator1
                // 
                this.toolStripSeparator1.Name = "toolStripSeparator1";
                this.toolStripSeparator1.Size = new System.Drawing.Size(152, 6);
                // 
                // toolStripMenuItem2
                // 
                this.toolStripMenuItem2.Image = global::Bravara.Properties.Resources.Past;
                this.toolStripMenuItem2.Name = "toolStripMenuItem2";
                this.toolStripMenuItem2.Size = new System.Drawing.Size(155, 22);
                this.toolStripMenuItem2.Text = "جایگذاری سطر";
                // 
                // tabControl2
                // 
                this.tabControl2.CanReorderTabs = false;
                this.tabControl2.Controls.Add(this.tabControlPanel3);
                this.tabControl2.Dock = System.Windows.Forms.DockStyle.Bottom;
                this.tabControl2.Location = new System.Drawing.Point(1, 456);
                this.tabControl2.Name = "tabControl2";
                this.tabControl2.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
                this.tabControl2.SelectedTabIndex = 0;
                this.tabControl2.Size = new System.Drawing.Size(1002, 103);
                this.tabControl2.TabIndex = 197;
                this.tabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
                this.tabControl2.Tabs.Add(this.tabItem3);
                this.tabControl2.TabsVisible = false;
                this.tabControl2.Text = "tabControl2";
                // 
                // tabControlPanel3
                // 
                this.tabControlPanel3.Controls.Add(this.TNameZarayeb);
                this.tabControlPanel3.Controls.Add(this.labelX7);
                this.tabControlPanel3.Controls.Add(this.TId);
                this.tabControlPanel3.Controls.Add(this.TDateEtebar);
                this.tabControlPanel3.Controls.Add(this.labelX6);
                this.tabControlPanel3.Controls.Add(this.TDateEjra);
                this.tabControlPanel3.Controls.Add(this.labelX5);
                this.tabControlPanel3.Controls.Add(this.TDatesodur);
                this.tabControlPanel3.Controls.Add(this.labelX1);
                this.tabControlPanel3.Controls.Add(this.TName);
                this.tabControlPanel3.Controls.Add(this.TSharh);
                this.tabControlPanel3.Controls.Add(this.labelX15);
                this.tabControlPanel3.Controls.Add(this.labelX3);
                this.tabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill;
                this.tabControlPanel3.Location = new System.Drawing.Point(0, 26);
                this.tabControlPanel3.Name = "tabControlPanel3";
                this.tabControlPanel3.Padding = new System.Windows.Forms.Padding(1);
                this.tabControlPanel3.Size = new System.Drawing.Size(1002, 77);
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
                // TNameZarayeb
                // 
                this.TNameZarayeb.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.TNameZarayeb.BackColor = System.Drawing.Color.LemonChiffon;
                this.TNameZarayeb.Border.Class = "TextBoxBorder";
                this.TNameZarayeb.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                this.TNameZarayeb.Location = new System.Drawing.Point(98, 34);
                this.TNameZarayeb.MaxLength = 200;
                this.TNameZarayeb.Name = "TNameZarayeb";
                this.TNameZarayeb.NoeEjbariAll = fensaro.NoeEjbariAll.مقدار_وارد_شود;
                this.TNameZarayeb.Size = new System.Drawing.Size(163, 20);
                this.TNameZarayeb.TabIndex = 5;
                this.TNameZarayeb.TypeAll = fensaro.TypeAll.نام;
                this.TNameZarayeb.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
                this.TNameZarayeb.WatermarkText = "انتخاب با F1";
                this.TNameZarayeb.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TNameZarayeb_KeyDown);
                this.TNameZarayeb.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TNameZarayeb_KeyUp);
                this.TNameZarayeb.Leave += new System.EventHandler(this.TNameZarayeb_Leave);
                // 
                // labelX7
                // 
                this.labelX7.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.labelX7.AutoSize = true;
                this.labelX7.BackColor = System.Drawing.Color.Transparent;
                this.labelX7.Location = new System.Drawing.Point(267, 37);
                this.labelX7.Name = "labelX7";
                this.labelX7.Size = new System.Drawing.Size(46, 15);
                this.labelX7.TabIndex = 233;
                this.labelX7.Text = "نام ضرایب";
                // 
                // TId
                // 
                this.TId.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.TId.BackColor = System.Drawing.Color.White;
                this.TId.Border.Class = "TextBoxBorder";
                this.TId.Enabled = false;
                this.TId.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                this.TId.Location = new System.Drawing.Point(944, 8);
                this.TId.MaxLength = 10;
                this.TId.Name = "TId";
                this.TId.NoeEjbariAll = fensaro.NoeEjbariAll.همه_مجاز_هستند;
                this.TId.Size = new System.Drawing.Size(27, 20);
                this.TId.TabIndex = 232;
                this.TId.TypeAll = fensaro.TypeAll.عدد_صحیح_مثبت;
                this.TId.Visible = false;
                this.TId.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
                this.TId.TextChanged += new System.EventHandler(this.TId_TextChanged);
                // 
                // TDateEtebar
                // 
                this.TDateEtebar.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.TDateEtebar.BackColor = System.Drawing.Color.White;
                this.TDateEtebar.Border.Class = "TextBoxBorder";
                this.TDateEtebar.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                this.TDateEtebar.Location = new System.Drawing.Point(353, 34);
                this.TDateEtebar.MaxLength = 10;
                this.TDateEtebar.Name = "TDateEtebar";
                this.TDateEtebar.NoeEjbariAll = fensaro.NoeEjbariAll.همه_مجاز_هستند;
                this.TDateEtebar.Size = new System.Drawing.Size(94, 20);
                this.TDateEtebar.TabIndex = 4;
                this.TDateEtebar.TypeAll = fensaro.TypeAll.تاریخ;
                this.TDateEtebar.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
                // 
                // labelX6
                // 
                this.labelX6.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.labelX6.AutoSize = true;
                this.labelX6.BackColor = System.Drawing.Color.Transparent;
                this.labelX6.Location = new System.Drawing.Point(451, 35);
                this.labelX6.Name = "labelX6";
                this.labelX6.Size = new System.Drawing.Size(50, 15);
                this.labelX6.TabIndex = 227;
                this.labelX6.Text = "تاریخ اعتبار";
                // 
                // TDateEjra
                // 
                this.TDateEjra.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.TDateEjra.BackColor = System.Drawing.Color.LemonChiffon;
                this.TDateEjra.Border.Class = "TextBoxBorder";
                this.TDateEjra.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                this.TDateEjra.Location = new System.Drawing.Point(559, 34);
                this.TDateEjra.MaxLength = 10;
                this.TDateEjra.Name = "TDateEjra";
                this.TDateEjra.NoeEjbariAll = fensaro.NoeEjbariAll.مقدار_وارد_شود;
                this.TDateEjra.Size = new System.Drawing.Size(94, 20);
                this.TDateEjra.TabIndex = 3;
                this.TDateEjra.TypeAll = fensaro.TypeAll.تاریخ;
                this.TDateEjra.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
                // 
                // labelX5
                // 
                this.labelX5.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.labelX5.AutoSize = true;
                this.labelX5.BackColor = System.Drawing.Color.Transparent;
                this.labelX5.Location = new System.Drawing.Point(659, 35);
                this.labelX5.Name = "labelX5";
                this.labelX5.Size = new System.Drawing.Size(43, 15);
                this.labelX5.TabIndex = 225;
                this.labelX5.Text = "تاریخ اجرا";
                // 
                // TDatesodur
                // 
                this.TDatesodur.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.TDatesodur.BackColor = System.Drawing.Color.LemonChiffon;
                this.TDatesodur.Border.Class = "TextBoxBorder";
                this.TDatesodur.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                this.TDatesodur.Location = new System.Drawing.Point(756, 34);
                this.TDatesodur.MaxLength = 10;
                this.TDatesodur.Name = "TDatesodur";
                this.TDatesodur.NoeEjbariAll = fensaro.NoeEjbariAll.مقدار_وارد_شود;
                this.TDatesodur.Size = new System.Drawing.Size(94, 20);
                this.TDatesodur.TabIndex = 2;
                this.TDatesodur.TypeAll = fensaro.TypeAll.تاریخ;
                this.TDatesodur.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
                // 
                // labelX1
                // 
                this.labelX1.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.labelX1.AutoSize = true;
                this.labelX1.BackColor = System.Drawing.Color.Transparent;
                this.labelX1.Location = new System.Drawing.Point(856, 35);
                this.labelX1.Name = "labelX1";
                this.labelX1.Size = new System.Drawing.Size(48, 15);
                this.labelX1.TabIndex = 223;
                this.labelX1.Text = "تاریخ صدور";
                // 
                // TName
                // 
                this.TName.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.TName.BackColor = System.Drawing.Color.LemonChiffon;
                this.TName.Border.Class = "TextBoxBorder";
                this.TName.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                this.TName.Location = new System.Drawing.Point(98, 8);
                this.TName.MaxLength = 200;
                this.TName.Name = "TName";
                this.TName.NoeEjbariAll = fensaro.NoeEjbariAll.مقدار_وارد_شود;
                this.TName.Size = new System.Drawing.Size(752, 20);
                this.TName.TabIndex = 1;
                this.TName.TypeAll = fensaro.TypeAll.نام;
                this.TName.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
                // 
                // TSharh
                // 
                this.TSharh.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.TSharh.BackColor = System.Drawing.Color.White;
                this.TSharh.Border.Class = "TextBoxBorder";
                this.TSharh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                this.TSharh.Location = new System.Drawing.Point(98, 60);
                this.TSharh.MaxLength = 200;
                this.TSharh.Name = "TSharh";
                this.TSharh.NoeEjbariAll = fensaro.NoeEjbariAll.همه_مجاز_هستند;
                this.TSharh.Size = new System.Drawing.Size(752, 20);
                this.TSharh.TabIndex = 6;
                this.TSharh.TypeAll = fensaro.TypeAll.نام;
                this.TSharh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
                this.TSharh.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
                // 
                // labelX15
                // 
                this.labelX15.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.labelX15.AutoSize = true;
                this.labelX15.BackColor = System.Drawing.Color.Transparent;
                this.labelX15.Location = new System.Drawing.Point(889, 9);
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
                this.labelX3.Location = new System.Drawing.Point(880, 61);
                this.labelX3.Name = "labelX3";
                this.labelX3.Size = new System.Drawing.Size(24, 15);
                this.labelX3.TabIndex = 215;
                this.labelX3.Text = "شرح";
                // 
                // tabItem3
                // 
                this.tabItem3.AttachedControl = this.tabControlPanel3;
                this.tabItem3.Name = "tabItem3";
                this.tabItem3.Text = "لیست ارزش معاملاتی";
                // 
                // tabItem1
                // 
                this.tabItem1.AttachedControl = this.tabControlPanel1;
                this.tabItem1.Name = "tabItem1";
                this.tabItem1.Text = "لیست ارزش معاملاتی";
                // 
                // tabControlPanel2
                // 
                this.tabControlPanel2.Controls.Add(this.DgDaftarche);
                this.tabControlPanel2.Controls.Add(this.tabControl3);
                this.tabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
                this.tabControlPanel2.Location = new System.Drawing.Point(0, 26);
                this.tabControlPanel2.Name = "tabControlPanel2";
                this.tabControlPanel2.Padding = new System.Windows.Forms.Padding(1);
                this.tabControlPanel2.Size = new System.Drawing.Size(1004, 560);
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
                this.DgDaftarche.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
                this.DgDaftarche.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
                this.DgDaftarche.Location = new System.Drawing.Point(1, 1);
                this.DgDaftarche.Name = "DgDaftarche";
                this.DgDaftarche.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
                this.DgDaftarche.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
                this.DgDaftarche.ScrollBarWidth = 17;
                this.DgDaftarche.Size = new System.Drawing.Size(1002, 437);
                this.DgDaftarche.TabIndex = 193;
                this.DgDaftarche.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
                this.DgDaftarche.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgDaftarche_KeyUp);
                this.DgDaftarche.MouseDown += new System.Windows.Forms.MouseEventHandler(this.DgDaftarche_MouseDown);
                // 
                // tabControl3
                // 
                this.tabControl3.CanReorderTabs = true;
                this.tabControl3.Controls.Add(this.tabControlPanel4);
                this.tabControl3.Dock = System.Windows.Forms.DockStyle.Bottom;
                this.tabControl3.Location = new System.Drawing.Point(1, 438);
                this.tabControl3.Name = "tabControl3";
                this.tabControl3.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
                this.tabControl3.SelectedTabIndex = 0;
                this.tabControl3.Size = new System.Drawing.Size(1002, 121);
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
                this.tabControlPanel4.Controls.Add(this.TNameBlok);
                this.tabControlPanel4.Controls.Add(this.TIdBlok);
                this.tabControlPanel4.Controls.Add(this.TSharhD);
                this.tabControlPanel4.Controls.Add(this.labelX2);
                this.tabControlPanel4.Controls.Add(this.TMablagh);
                this.tabControlPanel4.Controls.Add(this.labelX9);
                this.tabControlPanel4.Controls.Add(this.TNameZirblok);
                this.tabControlPanel4.Controls.Add(this.labelX10);
                this.tabControlPanel4.Controls.Add(this.TIdZirBlok);
                this.tabControlPanel4.Controls.Add(this.labelX16);
                this.tabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill;
                this.tabControlPanel4.Location = new System.Drawing.Point(0, 26);
                this.tabControlPanel4.Name = "tabControlPanel4";
                this.tabControlPanel4.Padding = new System.Windows.Forms.Padding(1);
                this.tabControlPanel4.Size = new System.Drawing.Size(1002, 95);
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
                this.TIdD.Border.Class = "TextBoxBorder";
                this.TIdD.Enabled = false;
                this.TIdD.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                this.TIdD.Location = new System.Drawing.Point(940, 4);
                this.TIdD.MaxLength = 10;
                this.TIdD.Name = "TIdD";
                this.TIdD.NoeEjbariAll = fensaro.NoeEjbariAll.همه_مجاز_هستند;
                this.TIdD.Size = new System.Drawing.Size(27, 20);
                this.TIdD.TabIndex = 231;
                this.TIdD.TypeAll = fensaro.TypeAll.عدد_صحیح_مثبت;
                this.TIdD.Visible = false;
                this.TIdD.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
                this.TIdD.TextChanged += new System.EventHandler(this.TIdD_TextChanged);
                // 
                // labelX4
                // 
                this.labelX4.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.labelX4.AutoSize = true;
                this.labelX4.BackColor = System.Drawing.Color.Transparent;
                this.labelX4.Location = new System.Drawing.Point(566, 51);
                this.labelX4.Name = "labelX4";
                this.labelX4.Size = new System.Drawing.Size(54, 15);
                this.labelX4.TabIndex = 230;
                this.labelX4.Text = "هر متر مربع";
                // 
                // TNameBlok
                // 
                this.TNameBlok.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.TNameBlok.BackColor = System.Drawing.Color.LemonChiffon;
                this.TNameBlok.Border.Class = "TextBoxBorder";
                this.TNameBlok.Enabled = false;
                this.TNameBlok.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                this.TNameBlok.Location = new System.Drawing.Point(193, 24);
                this.TNameBlok.MaxLength = 200;
                this.TNameBlok.Name = "TNameBlok";
                this.TNameBlok.NoeEjbariAll = fensaro.NoeEjbariAll.مقدار_وارد_شود;
                this.TNameBlok.Size = new System.Drawing.Size(470, 20);
                this.TNameBlok.TabIndex = 228;
                this.TNameBlok.TypeAll = fensaro.TypeAll.نام;
                this.TNameBlok.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
                // 
                // TIdBlok
                // 
                this.TIdBlok.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.TIdBlok.BackColor = System.Drawing.Color.LemonChiffon;
                this.TIdBlok.Border.Class = "TextBoxBorder";
                this.TIdBlok.Enabled = false;
                this.TIdBlok.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                this.TIdBlok.Location = new System.Drawing.Point(663, 24);
                this.TIdBlok.MaxLength = 150;
                this.TIdBlok.Name = "TIdBlok";
                this.TIdBlok.NoeEjbariAll = fensaro.NoeEjbariAll.مقدار_وارد_شود;
                this.TIdBlok.Size = new System.Drawing.Size(103, 20);
                this.TIdBlok.TabIndex = 227;
                this.TIdBlok.TypeAll = fensaro.TypeAll.نام;
                this.TIdBlok.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
                // 
                // TSharhD
                // 
                this.TSharhD.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.TSharhD.BackColor = System.Drawing.Color.White;
                this.TSharhD.Border.Class = "TextBoxBorder";
                this.TSharhD.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                this.TSharhD.Location = new System.Drawing.Point(193, 76);
                this.TSharhD.MaxLength = 200;
                this.TSharhD.Name = "TSharhD";
                this.TSharhD.NoeEjbariAll = fensaro.NoeEjbariAll.همه_مجاز_هستند;
                this.TSharhD.Size = new System.Drawing.Size(573, 20);
                this.TSharhD.TabIndex = 3;
                this.TSharhD.TypeAll = fensaro.TypeAll.نام;
                this.TSharhD.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
                this.TSharhD.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharhD_KeyDown);
                // 
                // labelX2
                // 
                this.labelX2.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.labelX2.AutoSize = true;
                this.labelX2.BackColor = System.Drawing.Color.Transparent;
                this.labelX2.Location = new System.Drawing.Point(786, 77);
                this.labelX2.Name = "labelX2";
                this.labelX2.Size = new System.Drawing.Size(24, 15);
                this.labelX2.TabIndex = 225;
                this.labelX2.Text = "شرح";
                // 
                // TMablagh
                // 
                this.TMablagh.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.TMablagh.BackColor = System.Drawing.Color.LemonChiffon;
                this.TMablagh.Border.Class = "TextBoxBorder";
                this.TMablagh.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                this.TMablagh.Location = new System.Drawing.Point(626, 50);
                this.TMablagh.MaxLength = 15;
                this.TMablagh.Name = "TMablagh";
                this.TMablagh.NoeEjbariAll = fensaro.NoeEjbariAll.مقدار_وارد_شود;
                this.TMablagh.Size = new System.Drawing.Size(140, 20);
                this.TMablagh.TabIndex = 2;
                this.TMablagh.TypeAll = fensaro.TypeAll.مبلغ;
                this.TMablagh.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
                this.TMablagh.WatermarkText = "به ریال";
                // 
                // labelX9
                // 
                this.labelX9.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.labelX9.AutoSize = true;
                this.labelX9.BackColor = System.Drawing.Color.Transparent;
                this.labelX9.Location = new System.Drawing.Point(788, 51);
                this.labelX9.Name = "labelX9";
                this.labelX9.Size = new System.Drawing.Size(22, 15);
                this.labelX9.TabIndex = 223;
                this.labelX9.Text = "مبلغ";
                // 
                // TNameZirblok
                // 
                this.TNameZirblok.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.TNameZirblok.BackColor = System.Drawing.Color.LemonChiffon;
                this.TNameZirblok.Border.Class = "TextBoxBorder";
                this.TNameZirblok.Enabled = false;
                this.TNameZirblok.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                this.TNameZirblok.Location = new System.Drawing.Point(193, -2);
                this.TNameZirblok.MaxLength = 200;
                this.TNameZirblok.Name = "TNameZirblok";
                this.TNameZirblok.NoeEjbariAll = fensaro.NoeEjbariAll.مقدار_وارد_شود;
                this.TNameZirblok.Size = new System.Drawing.Size(470, 20);
                this.TNameZirblok.TabIndex = 222;
                this.TNameZirblok.TypeAll = fensaro.TypeAll.نام;
                this.TNameZirblok.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
                // 
                // labelX10
                // 
                this.labelX10.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.labelX10.AutoSize = true;
                this.labelX10.BackColor = System.Drawing.Color.Transparent;
                this.labelX10.Location = new System.Drawing.Point(786, 25);
                this.labelX10.Name = "labelX10";
                this.labelX10.Size = new System.Drawing.Size(24, 15);
                this.labelX10.TabIndex = 221;
                this.labelX10.Text = "بلوک";
                // 
                // TIdZirBlok
                // 
                this.TIdZirBlok.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.TIdZirBlok.BackColor = System.Drawing.Color.LemonChiffon;
                this.TIdZirBlok.Border.Class = "TextBoxBorder";
                this.TIdZirBlok.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
                this.TIdZirBlok.Location = new System.Drawing.Point(663, -2);
                this.TIdZirBlok.MaxLength = 150;
                this.TIdZirBlok.Name = "TIdZirBlok";
                this.TIdZirBlok.NoeEjbariAll = fensaro.NoeEjbariAll.مقدار_وارد_شود;
                this.TIdZirBlok.Size = new System.Drawing.Size(103, 20);
                this.TIdZirBlok.TabIndex = 1;
                this.TIdZirBlok.TypeAll = fensaro.TypeAll.نام;
                this.TIdZirBlok.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
                this.TIdZirBlok.WatermarkText = "انتخاب با F1";
                this.TIdZirBlok.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TIdZirBlok_KeyDown);
                this.TIdZirBlok.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TIdZirBlok_KeyUp);
                this.TIdZirBlok.Leave += new System.EventHandler(this.TIdZirBlok_Leave);
                // 
                // labelX16
                // 
                this.labelX16.Anchor = System.Windows.Forms.AnchorStyles.None;
                this.labelX16.AutoSize = true;
                this.labelX16.BackColor = System.Drawing.Color.Transparent;
                this.labelX16.Location = new System.Drawing.Point(772, -1);
                this.labelX16.Name = "labelX16";
                this.labelX16.Size = new System.Drawing.Size(38, 15);
                this.labelX16.TabIndex = 219;
                this.labelX16.Text = "زیر بلوک";
                // 
                // tabItem4
                // 
                this.tabItem4.AttachedControl = this.tabControlPanel4;
                this.tabItem4.Name = "tabItem4";
                this.tabItem4.Text = "ارزش معاملاتی عرصه";
                // 
                // tabItem2
                // 
                this.tabItem2.AttachedControl = this.tabControlPanel2;
                this.tabItem2.Name = "tabItem2";
                this.tabItem2.Text = "دفترچه ارزش معاملاتی";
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
                this.BindingNavigator1.Size = new System.Drawing.Size(1004, 25);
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
                this.TitleLabel.Font = new System.Drawing.Font("Tahoma", 9F, System.Drawing.FontStyle.Bold);
                this.TitleLabel.Name = "TitleLabel";
                this.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
                this.TitleLabel.Size = new System.Drawing.Size(811, 22);
                this.TitleLabel.Text = resources.GetString("TitleLabel.Text");
                this.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight;
                // 
                // Frm_AR_Am_Arse
                // 
                this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
                this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
                this.ClientSize = new System.Drawing.Size(1004, 611);
                this.Controls.Add(this.PanelEx1);
                this.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
                this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
                this.KeyPreview = true;
                this.Name = "Frm_AR_Am_Arse";
                this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
                this.ShowIcon = false;
                this.ShowInTaskbar = false;
                this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
                this.Text = "ارزش معاملاتی اراضی";
                this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Frm_AR_Am_Arse_FormClosing);
                this.Shown += new System.EventHandler(this.Frm_AR_Am_Arse_Shown);
                this.VisibleChanged += new System.EventHandler(this.Frm_AR_Am_Arse_VisibleChanged);
                this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Frm_AR_Am_Arse_KeyDown);
                this.PanelEx1.ResumeLayout(false);
                this.PanelEx1.PerformLayout();
                ((System.ComponentModel.ISupportInitialize)(this.tab1)).EndInit();
                this.tab1.ResumeLayout(false);
                this.tabControlPanel1.ResumeLayout(false);
                ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
                this.ContextMenuStrip1.ResumeLayout(false);
                ((System.ComponentModel.ISupportInitialize)(this.tabControl2)).EndInit();
                this.tabControl2.ResumeLayout(false);
                this.tabControlPanel3.ResumeLayout(false);
                this.tabControlPanel3.PerformLayout();
                this.tabControlPanel2.ResumeLayout(false);
                ((System.ComponentModel.ISupportInitialize)(this.DgDaftarche)).EndInit();
                ((System.ComponentModel.ISupportInitialize)(this.tabControl3)).EndInit();
                this.tabControl3.ResumeLayout(false);
                this.tabControlPanel4.ResumeLayout(false);
                this.tabControlPanel4.PerformLayout();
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
        private DevComponents.DotNetBar.TabControl tabControl2;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel3;
        internal fensaro.TextboxX_fensaroAll TSharh;
        internal DevComponents.DotNetBar.LabelX labelX3;
        private DevComponents.DotNetBar.TabItem tabItem3;
        private DevComponents.DotNetBar.TabItem tabItem1;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel2;
        internal Janus.Windows.GridEX.GridEX DgDaftarche;
        private DevComponents.DotNetBar.TabControl tabControl3;
        private DevComponents.DotNetBar.TabControlPanel tabControlPanel4;
        private DevComponents.DotNetBar.TabItem tabItem4;
        private DevComponents.DotNetBar.TabItem tabItem2;
        internal fensaro.TextboxX_fensaroAll TName;
        internal DevComponents.DotNetBar.LabelX labelX15;
        internal fensaro.TextboxX_fensaroAll TNameBlok;
        internal fensaro.TextboxX_fensaroAll TIdBlok;
        internal fensaro.TextboxX_fensaroAll TSharhD;
        internal DevComponents.DotNetBar.LabelX labelX2;
        internal fensaro.TextboxX_fensaroAll TMablagh;
        internal DevComponents.DotNetBar.LabelX labelX9;
        internal fensaro.TextboxX_fensaroAll TNameZirblok;
        internal DevComponents.DotNetBar.LabelX labelX10;
        internal fensaro.TextboxX_fensaroAll TIdZirBlok;
        internal DevComponents.DotNetBar.LabelX labelX16;
        internal Janus.Windows.GridEX.GridEX Dg;
        internal DevComponents.DotNetBar.LabelX labelX4;
        internal fensaro.TextboxX_fensaroAll TDateEtebar;
        internal DevComponents.DotNetBar.LabelX labelX6;
        internal fensaro.TextboxX_fensaroAll TDateEjra;
        internal DevComponents.DotNetBar.LabelX labelX5;
        internal fensaro.TextboxX_fensaroAll TDatesodur;
        internal DevComponents.DotNetBar.LabelX labelX1;
        internal fensaro.TextboxX_fensaroAll TIdD;
        internal fensaro.TextboxX_fensaroAll TId;
        private System.Windows.Forms.ToolStripButton ExportExcelButton;
        private System.Windows.Forms.ToolStripLabel TitleLabel;
        internal fensaro.TextboxX_fensaroAll TNameZarayeb;
        internal DevComponents.DotNetBar.LabelX labelX7;
            internal System.Windows.Forms.ContextMenuStrip ContextMenuStrip1;
            internal System.Windows.Forms.ToolStripSeparator ToolStripSeparator6;
            internal System.Windows.Forms.ToolStripMenuItem ToolStripMenuItem1;
            private System.Windows.Forms.ToolStripSeparator toolStripSeparator1;
            private System.Windows.Forms.ToolStripMenuItem toolStripMenuItem2;
            public DevComponents.DotNetBar.TabControl tab1;
    }
}
