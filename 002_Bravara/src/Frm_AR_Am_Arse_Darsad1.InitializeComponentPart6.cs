namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : System.Windows.Forms.Form
    {
        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponentPart6()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Am_Arse_Darsad1));
            Janus.Windows.GridEX.GridEXLayout DgTA_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout DgFH_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout DgDarsadAtash_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            // 
            // labelX32
            // 
            this.labelX32.TabIndex = 280;
            this.labelX32.Text = "تاریخ اجرا از";
            // 
            // labelX39
            // 
            this.labelX39.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX39.AutoSize = true;
            this.labelX39.BackColor = System.Drawing.Color.Transparent;
            this.labelX39.Location = new System.Drawing.Point(389, 34);
            this.labelX39.Name = "labelX39";
            this.labelX39.Size = new System.Drawing.Size(101, 15);
            this.labelX39.TabIndex = 279;
            this.labelX39.Text = "کاربری مورد درخواست";
            // 
            // CoKF
            // 
            this.CoKF.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.CoKF.DisplayMember = "Text";
            this.CoKF.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoKF.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoKF.FormattingEnabled = true;
            this.CoKF.ItemHeight = 14;
            this.CoKF.Items.AddRange(new object[] {
            this.comboItem26,
            this.comboItem27,
            this.comboItem28,
            this.comboItem29,
            this.comboItem34,
            this.comboItem35});
            this.CoKF.Location = new System.Drawing.Point(579, 34);
            this.CoKF.Name = "CoKF";
            this.CoKF.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoKF.Size = new System.Drawing.Size(272, 20);
            this.CoKF.TabIndex = 1;
            this.CoKF.KeyDown += new System.Windows.Forms.KeyEventHandler(this.CoKF_KeyDown);
            // 
            // comboItem26
            // 
            this.comboItem26.Text = "مسکونی";
            this.comboItem26.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem26.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem27
            // 
            this.comboItem27.Text = "تجاری";
            this.comboItem27.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem27.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem28
            // 
            this.comboItem28.Text = "باغ، زراعی، فضای سبز و بایر";
            this.comboItem28.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem28.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem29
            // 
            this.comboItem29.Text = "کارگاهی و صنعتی";
            this.comboItem29.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem29.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem34
            // 
            this.comboItem34.Text = "پارکینگ";
            this.comboItem34.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem34.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem35
            // 
            this.comboItem35.Text = "سایر";
            this.comboItem35.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem35.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX40
            // 
            this.labelX40.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX40.AutoSize = true;
            this.labelX40.BackColor = System.Drawing.Color.Transparent;
            this.labelX40.Location = new System.Drawing.Point(857, 34);
            this.labelX40.Name = "labelX40";
            this.labelX40.Size = new System.Drawing.Size(59, 15);
            this.labelX40.TabIndex = 277;
            this.labelX40.Text = "کاربری فعلی";
            // 
            // TDateAsTa
            // 
            this.TDateAsTa.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateAsTa.BackColor = System.Drawing.Color.White;
            this.TDateAsTa.Border.Class = "TextBoxBorder";
            this.TDateAsTa.Enabled = false;
            this.TDateAsTa.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateAsTa.Location = new System.Drawing.Point(300, 61);
            this.TDateAsTa.MaxLength = 10;
            this.TDateAsTa.Name = "TDateAsTa";
            this.TDateAsTa.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TDateAsTa.Size = new System.Drawing.Size(83, 20);
            this.TDateAsTa.TabIndex = 4;
            this.TDateAsTa.TypeAll = fensaro.TypeAll.Date;
            this.TDateAsTa.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TSharhTa
            // 
            this.TSharhTa.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhTa.BackColor = System.Drawing.Color.White;
            this.TSharhTa.Border.Class = "TextBoxBorder";
            this.TSharhTa.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharhTa.Location = new System.Drawing.Point(111, 88);
            this.TSharhTa.MaxLength = 150;
            this.TSharhTa.Name = "TSharhTa";
            this.TSharhTa.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TSharhTa.Size = new System.Drawing.Size(740, 20);
            this.TSharhTa.TabIndex = 6;
            this.TSharhTa.TypeAll = fensaro.TypeAll.Text;
            this.TSharhTa.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharhTa.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
            // 
            // labelX41
            // 
            this.labelX41.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX41.AutoSize = true;
            this.labelX41.BackColor = System.Drawing.Color.Transparent;
            this.labelX41.Location = new System.Drawing.Point(892, 88);
            this.labelX41.Name = "labelX41";
            this.labelX41.Size = new System.Drawing.Size(24, 15);
            this.labelX41.TabIndex = 274;
            this.labelX41.Text = "شرح";
            // 
            // TIdTk
            // 
            this.TIdTk.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdTk.BackColor = System.Drawing.Color.White;
            this.TIdTk.Border.Class = "TextBoxBorder";
            this.TIdTk.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdTk.Location = new System.Drawing.Point(974, 4);
            this.TIdTk.MaxLength = 10;
            this.TIdTk.Name = "TIdTk";
            this.TIdTk.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TIdTk.Size = new System.Drawing.Size(48, 20);
            this.TIdTk.TabIndex = 271;
            this.TIdTk.TypeAll = fensaro.TypeAll.number;
            this.TIdTk.Visible = false;
            this.TIdTk.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdTk.TextChanged += new System.EventHandler(this.TIdTk_TextChanged);
            // 
            // tabItem14
            // 
            this.tabItem14.AttachedControl = this.tabControlPanel15;
            this.tabItem14.Name = "tabItem14";
            this.tabItem14.Text = "ضرایب";
            // 
            // DgTA
            // 
            this.DgTA.AlternatingColors = true;
            this.DgTA.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right)));
            this.DgTA.BackColor = System.Drawing.Color.WhiteSmoke;
            DgTA_DesignTimeLayout.LayoutString = resources.GetString("DgTA_DesignTimeLayout.LayoutString");
            this.DgTA.DesignTimeLayout = DgTA_DesignTimeLayout;
            this.DgTA.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgTA.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgTA.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgTA.GroupByBoxVisible = false;
            this.DgTA.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgTA.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgTA.Location = new System.Drawing.Point(1, 1);
            this.DgTA.Name = "DgTA";
            this.DgTA.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgTA.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgTA.ScrollBarWidth = 17;
            this.DgTA.Size = new System.Drawing.Size(1026, 456);
            this.DgTA.TabIndex = 275;
            this.DgTA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgTA.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgTA_MouseUp);
            this.DgTA.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgTA_KeyUp);
            // 
            // tabItem12
            // 
            this.tabItem12.AttachedControl = this.tabControlPanel13;
            this.tabItem12.Name = "tabItem12";
            this.tabItem12.Text = "تغییر کاربری اراضی";
            this.tabItem12.Visible = false;
            // 
            // tabControlPanel14
            // 
            this.tabControlPanel14.Controls.Add(this.tabControl7);
            this.tabControlPanel14.Controls.Add(this.DgFH);
            this.tabControlPanel14.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel14.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel14.Name = "tabControlPanel14";
            this.tabControlPanel14.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel14.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel14.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel14.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel14.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel14.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel14.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel14.Style.GradientAngle = 90;
            this.tabControlPanel14.TabIndex = 6;
            this.tabControlPanel14.TabItem = this.tabItem13;
            // 
            // tabControl7
            // 
            this.tabControl7.CanReorderTabs = false;
            this.tabControl7.CloseButtonOnTabsAlwaysDisplayed = false;
            this.tabControl7.Controls.Add(this.tabControlPanel16);
            this.tabControl7.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl7.Location = new System.Drawing.Point(1, 458);
            this.tabControl7.Name = "tabControl7";
            this.tabControl7.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl7.SelectedTabIndex = 0;
            this.tabControl7.Size = new System.Drawing.Size(1026, 168);
            this.tabControl7.TabIndex = 288;
            this.tabControl7.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl7.Tabs.Add(this.tabItem15);
            this.tabControl7.TabsVisible = false;
            this.tabControl7.Text = "tabControl7";
            // 
            // tabControlPanel16
            // 
            this.tabControlPanel16.Controls.Add(this.labelX42);
            this.tabControlPanel16.Controls.Add(this.TMabSVs);
            this.tabControlPanel16.Controls.Add(this.labelX43);
            this.tabControlPanel16.Controls.Add(this.TDateTaVs);
            this.tabControlPanel16.Controls.Add(this.labelX44);
            this.tabControlPanel16.Controls.Add(this.labelX45);
            this.tabControlPanel16.Controls.Add(this.CoVs);
            this.tabControlPanel16.Controls.Add(this.labelX46);
            this.tabControlPanel16.Controls.Add(this.TDateAsVs);
            this.tabControlPanel16.Controls.Add(this.TSharhVs);
            this.tabControlPanel16.Controls.Add(this.labelX47);
            this.tabControlPanel16.Controls.Add(this.TIdVs);
            this.tabControlPanel16.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel16.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel16.Name = "tabControlPanel16";
            this.tabControlPanel16.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel16.Size = new System.Drawing.Size(1026, 142);
            this.tabControlPanel16.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel16.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel16.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel16.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel16.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel16.Style.GradientAngle = 90;
            this.tabControlPanel16.TabIndex = 1;
            this.tabControlPanel16.TabItem = this.tabItem15;
            // 
            // labelX42
            // 
            this.labelX42.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX42.AutoSize = true;
            this.labelX42.BackColor = System.Drawing.Color.Transparent;
            this.labelX42.Location = new System.Drawing.Point(710, 61);
            this.labelX42.Name = "labelX42";
            this.labelX42.Size = new System.Drawing.Size(19, 15);
            this.labelX42.TabIndex = 296;
            this.labelX42.Text = "ریال";
            // 
            // TMabSVs
            // 
            this.TMabSVs.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabSVs.BackColor = System.Drawing.Color.White;
            this.TMabSVs.Border.Class = "TextBoxBorder";
            this.TMabSVs.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabSVs.Location = new System.Drawing.Point(736, 61);
            this.TMabSVs.MaxLength = 12;
            this.TMabSVs.Name = "TMabSVs";
            this.TMabSVs.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TMabSVs.Size = new System.Drawing.Size(110, 20);
            this.TMabSVs.TabIndex = 2;
            this.TMabSVs.TypeAll = fensaro.TypeAll.Money;
            this.TMabSVs.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX43
            // 
            this.labelX43.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX43.AutoSize = true;
            this.labelX43.BackColor = System.Drawing.Color.Transparent;
            this.labelX43.Location = new System.Drawing.Point(863, 61);
            this.labelX43.Name = "labelX43";
            this.labelX43.Size = new System.Drawing.Size(58, 15);
            this.labelX43.TabIndex = 294;
            this.labelX43.Text = "مبلغ سالیانه";
            // 
            // TDateTaVs
            // 
            this.TDateTaVs.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateTaVs.BackColor = System.Drawing.Color.White;
            this.TDateTaVs.Border.Class = "TextBoxBorder";
            this.TDateTaVs.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateTaVs.Location = new System.Drawing.Point(106, 61);
            this.TDateTaVs.MaxLength = 10;
            this.TDateTaVs.Name = "TDateTaVs";
            this.TDateTaVs.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TDateTaVs.Size = new System.Drawing.Size(83, 20);
            this.TDateTaVs.TabIndex = 4;
            this.TDateTaVs.TypeAll = fensaro.TypeAll.Date;
            this.TDateTaVs.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX44
            // 
            this.labelX44.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX44.AutoSize = true;
            this.labelX44.BackColor = System.Drawing.Color.Transparent;
            this.labelX44.Location = new System.Drawing.Point(195, 61);
            this.labelX44.Name = "labelX44";
            this.labelX44.Size = new System.Drawing.Size(52, 15);
            this.labelX44.TabIndex = 292;
            this.labelX44.Text = "تاریخ اجرا تا";
            // 
            // labelX45
            // 
            this.labelX45.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX45.AutoSize = true;
            this.labelX45.BackColor = System.Drawing.Color.Transparent;
            this.labelX45.Location = new System.Drawing.Point(384, 61);
            this.labelX45.Name = "labelX45";
            this.labelX45.Size = new System.Drawing.Size(53, 15);
            this.labelX45.TabIndex = 291;
            this.labelX45.Text = "تاریخ اجرا از";
            // 
            // CoVs
            // 
            this.CoVs.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.CoVs.DisplayMember = "Text";
            this.CoVs.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoVs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoVs.FormattingEnabled = true;
            this.CoVs.ItemHeight = 14;
            this.CoVs.Items.AddRange(new object[] {
            this.comboItem36,
            this.comboItem37,
            this.comboItem38,
            this.comboItem39,
            this.comboItem42,
            this.comboItem43,
            this.comboItem44,
            this.comboItem45,
            this.comboItem46,
            this.comboItem47,
            this.comboItem48,
            this.comboItem49,
            this.comboItem50,
            this.comboItem2,
            this.comboItem5,
            this.comboItem23,
            this.comboItem57,
            this.comboItem74,
            this.comboItem84,
            this.comboItem85,
            this.comboItem86,
            this.comboItem87,
            this.comboItem88});
            this.CoVs.Location = new System.Drawing.Point(376, 34);
            this.CoVs.Name = "CoVs";
            this.CoVs.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoVs.Size = new System.Drawing.Size(470, 20);
            this.CoVs.TabIndex = 1;
            this.CoVs.KeyDown += new System.Windows.Forms.KeyEventHandler(this.CoVs_KeyDown);
            // 
            // comboItem36
            // 
            this.comboItem36.Text = "جایگاههای فروش مواد نفتی و نظایر آن";
            this.comboItem36.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem36.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem37
            // 
            this.comboItem37.Text = "خواربار، خشکبار، تره بار، لبنیات و نظایر آن";
            this.comboItem37.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem37.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem38
            // 
            this.comboItem38.Text = "انواع اغذیه، رستوران ها و قصابی ها، قنادی ها، نانوایی ها و نظایر آن";
            this.comboItem38.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem38.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem39
            // 
            this.comboItem39.Text = "فروشندگان لوازم خانگی و صنعتی و صنایع دستی و نظایر آن";
            this.comboItem39.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem39.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem42
            // 
            this.comboItem42.Text = "تالارهای پذیرایی";
            this.comboItem42.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem42.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem43
            // 
            this.comboItem43.Text = "فروشندگان پوشاک، قماش کیف و کفش و نظایر آن";
            this.comboItem43.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem43.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem44
            // 
            this.comboItem44.Text = "خدمات عمومی و نظایر آن";
            this.comboItem44.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem44.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem45
            // 
            this.comboItem45.Text = "خدمات اتومبیل شامل تعمیرگاه\u200Cها و امثال آن همچنین خدمات حمل و نقل شخصی و آژانس";
            this.comboItem45.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem45.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem46
            // 
            this.comboItem46.Text = "تعمیرکاران لوازم برقی، الکتریکی، صوتی و تصویری و نظایر آن";
            this.comboItem46.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem46.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem47
            // 
            this.comboItem47.Text = "فروشندگان قطعات اتومبیل و موتورسیکلت و نظایر آن";
            this.comboItem47.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem47.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem48
            // 
            this.comboItem48.Text = "شال کوبی و کمباین های مخصوص برداشت گندم";
            this.comboItem48.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem48.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem49
            // 
            this.comboItem49.Text = "مصالح ساختمانی و ابزارآلات و نظایر آن";
            this.comboItem49.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem49.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem50
            // 
            this.comboItem50.Text = "سایر مشاغل";
            this.comboItem50.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem50.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem2
            // 
            this.comboItem2.Text = "صنف مشاورین املاک و خودرو و نظایر آنها";
            this.comboItem2.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem2.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem5
            // 
            this.comboItem5.Text = "بانک های دولتی و خصوصی ،صندوق های قرض الحسنه و مسسات مالی و اعتباری";
            this.comboItem5.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem5.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem23
            // 
            this.comboItem23.Text = "عوارض شغلی سالیانه محل فعالیت فعالان اقتصادی(مشمول وغیر مشمول صنفی)";
            this.comboItem23.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem23.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem57
            // 
            this.comboItem57.Text = "خدمات عمومی و پزشکی و نظایر آن";
            this.comboItem57.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem57.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem74
            // 
            this.comboItem74.Text = "فروشندگان لوازم تحریر";
            this.comboItem74.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem74.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem84
            // 
            this.comboItem84.Text = "آرایشی و بهداشتی و نظایر آن";
            this.comboItem84.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem84.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem85
            // 
            this.comboItem85.Text = "درودگران";
            this.comboItem85.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem85.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem86
            // 
            this.comboItem86.Text = "سازندگان مبل، صندلی،صنایع فلزی و نظایر آن";
            this.comboItem86.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem86.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem87
            // 
            this.comboItem87.Text = "کلیه خدمات کشاورزی";
            this.comboItem87.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem87.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem88
            // 
            this.comboItem88.Text = "فروشندگان طلا،جواهر و ساعت";
            this.comboItem88.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem88.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX46
            // 
            this.labelX46.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX46.AutoSize = true;
            this.labelX46.BackColor = System.Drawing.Color.Transparent;
            this.labelX46.Location = new System.Drawing.Point(867, 39);
            this.labelX46.Name = "labelX46";
            this.labelX46.Size = new System.Drawing.Size(54, 15);
            this.labelX46.TabIndex = 289;
            this.labelX46.Text = "واحد صنفی";
            // 
            // TDateAsVs
            // 
            this.TDateAsVs.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateAsVs.BackColor = System.Drawing.Color.White;
            this.TDateAsVs.Border.Class = "TextBoxBorder";
            this.TDateAsVs.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateAsVs.Location = new System.Drawing.Point(295, 61);
            this.TDateAsVs.MaxLength = 10;
            this.TDateAsVs.Name = "TDateAsVs";
            this.TDateAsVs.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TDateAsVs.Size = new System.Drawing.Size(83, 20);
            this.TDateAsVs.TabIndex = 3;
            this.TDateAsVs.TypeAll = fensaro.TypeAll.Date;
            this.TDateAsVs.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TSharhVs
            // 
            this.TSharhVs.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhVs.BackColor = System.Drawing.Color.White;
            this.TSharhVs.Border.Class = "TextBoxBorder";
            this.TSharhVs.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharhVs.Location = new System.Drawing.Point(106, 88);
            this.TSharhVs.MaxLength = 150;
            this.TSharhVs.Name = "TSharhVs";
            this.TSharhVs.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TSharhVs.Size = new System.Drawing.Size(740, 20);
            this.TSharhVs.TabIndex = 5;
            this.TSharhVs.TypeAll = fensaro.TypeAll.Text;
            this.TSharhVs.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharhVs.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
            // 
            // labelX47
            // 
            this.labelX47.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX47.AutoSize = true;
            this.labelX47.BackColor = System.Drawing.Color.Transparent;
            this.labelX47.Location = new System.Drawing.Point(897, 88);
            this.labelX47.Name = "labelX47";
            this.labelX47.Size = new System.Drawing.Size(24, 15);
            this.labelX47.TabIndex = 286;
            this.labelX47.Text = "شرح";
            // 
            // TIdVs
            // 
            this.TIdVs.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdVs.BackColor = System.Drawing.Color.White;
            this.TIdVs.Border.Class = "TextBoxBorder";
            this.TIdVs.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdVs.Location = new System.Drawing.Point(974, 4);
            this.TIdVs.MaxLength = 10;
            this.TIdVs.Name = "TIdVs";
            this.TIdVs.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TIdVs.Size = new System.Drawing.Size(48, 20);
            this.TIdVs.TabIndex = 271;
            this.TIdVs.TypeAll = fensaro.TypeAll.number;
            this.TIdVs.Visible = false;
            this.TIdVs.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdVs.TextChanged += new System.EventHandler(this.TIdVs_TextChanged);
            // 
            // tabItem15
            // 
            this.tabItem15.AttachedControl = this.tabControlPanel16;
            this.tabItem15.Name = "tabItem15";
            this.tabItem15.Text = "ضرایب";
            // 
            // DgFH
            // 
            this.DgFH.AlternatingColors = true;
            this.DgFH.BackColor = System.Drawing.Color.WhiteSmoke;
            DgFH_DesignTimeLayout.LayoutString = resources.GetString("DgFH_DesignTimeLayout.LayoutString");
            this.DgFH.DesignTimeLayout = DgFH_DesignTimeLayout;
            this.DgFH.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgFH.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgFH.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgFH.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgFH.GroupByBoxVisible = false;
            this.DgFH.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgFH.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgFH.Location = new System.Drawing.Point(1, 1);
            this.DgFH.Name = "DgFH";
            this.DgFH.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgFH.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgFH.ScrollBarWidth = 17;
            this.DgFH.Size = new System.Drawing.Size(1026, 625);
            this.DgFH.TabIndex = 287;
            this.DgFH.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgFH.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgFH_MouseUp);
            this.DgFH.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgFH_KeyUp);
            // 
            // tabItem13
            // 
            this.tabItem13.AttachedControl = this.tabControlPanel14;
            this.tabItem13.Name = "tabItem13";
            this.tabItem13.Text = "مبالغ فعالیت و حرفه";
            this.tabItem13.Visible = false;
            // 
            // tabControlPanel8
            // 
            this.tabControlPanel8.Controls.Add(this.tabControlPanel9);
            this.tabControlPanel8.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel8.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel8.Name = "tabControlPanel8";
            this.tabControlPanel8.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel8.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel8.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel8.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel8.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel8.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel8.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel8.Style.GradientAngle = 90;
            this.tabControlPanel8.TabIndex = 3;
            this.tabControlPanel8.TabItem = this.tabItem8;
            // 
            // tabControlPanel9
            // 
            this.tabControlPanel9.Controls.Add(this.DgDarsadAtash);
            this.tabControlPanel9.Controls.Add(this.tabControl3);
            this.tabControlPanel9.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel9.Location = new System.Drawing.Point(1, 1);
            this.tabControlPanel9.Name = "tabControlPanel9";
            this.tabControlPanel9.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel9.Size = new System.Drawing.Size(1026, 625);
            this.tabControlPanel9.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel9.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel9.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel9.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel9.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel9.Style.GradientAngle = 90;
            this.tabControlPanel9.TabIndex = 5;
            this.tabControlPanel9.TabItem = this.tabItem4;
            // 
            // DgDarsadAtash
            // 
            this.DgDarsadAtash.AlternatingColors = true;
            this.DgDarsadAtash.BackColor = System.Drawing.Color.WhiteSmoke;
            DgDarsadAtash_DesignTimeLayout.LayoutString = resources.GetString("DgDarsadAtash_DesignTimeLayout.LayoutString");
            this.DgDarsadAtash.DesignTimeLayout = DgDarsadAtash_DesignTimeLayout;
            this.DgDarsadAtash.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgDarsadAtash.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgDarsadAtash.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.DgDarsadAtash.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgDarsadAtash.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgDarsadAtash.GroupByBoxVisible = false;
            this.DgDarsadAtash.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgDarsadAtash.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgDarsadAtash.Location = new System.Drawing.Point(1, 1);
            this.DgDarsadAtash.Name = "DgDarsadAtash";
            this.DgDarsadAtash.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgDarsadAtash.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgDarsadAtash.ScrollBarWidth = 17;
            this.DgDarsadAtash.Size = new System.Drawing.Size(1024, 455);
            this.DgDarsadAtash.TabIndex = 274;
            this.DgDarsadAtash.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgDarsadAtash.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgDarsadAtash_MouseUp);
            this.DgDarsadAtash.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgDarsadAtash_KeyUp);
            // 
            // tabControl3
            // 
            this.tabControl3.CanReorderTabs = false;
            this.tabControl3.CloseButtonOnTabsAlwaysDisplayed = false;
            this.tabControl3.Controls.Add(this.tabControlPanel10);
            this.tabControl3.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl3.Location = new System.Drawing.Point(1, 456);
            this.tabControl3.Name = "tabControl3";
            this.tabControl3.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl3.SelectedTabIndex = 0;
            this.tabControl3.Size = new System.Drawing.Size(1024, 168);
            this.tabControl3.TabIndex = 273;
            this.tabControl3.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl3.Tabs.Add(this.tabItem9);
            this.tabControl3.TabsVisible = false;
            this.tabControl3.Text = "tabControl3";
            // 
            // tabControlPanel10
            // 
            this.tabControlPanel10.Controls.Add(this.TSharhA);
            this.tabControlPanel10.Controls.Add(this.labelX38);
            this.tabControlPanel10.Controls.Add(this.labelX37);
            this.tabControlPanel10.Controls.Add(this.TDateTaA);
            this.tabControlPanel10.Controls.Add(this.labelX36);
            this.tabControlPanel10.Controls.Add(this.TDateAsA);
            this.tabControlPanel10.Controls.Add(this.labelX35);
            this.tabControlPanel10.Controls.Add(this.TMabAt);
            this.tabControlPanel10.Controls.Add(this.labelX34);
            this.tabControlPanel10.Controls.Add(this.TMasahatTaA);
            this.tabControlPanel10.Controls.Add(this.labelX33);
            this.tabControlPanel10.Controls.Add(this.CoKA);
            this.tabControlPanel10.Controls.Add(this.labelX21);
            this.tabControlPanel10.Controls.Add(this.TIdDPA);
            this.tabControlPanel10.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel10.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel10.Name = "tabControlPanel10";
            this.tabControlPanel10.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel10.Size = new System.Drawing.Size(1024, 142);
            this.tabControlPanel10.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel10.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel10.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel10.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel10.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel10.Style.GradientAngle = 90;
            this.tabControlPanel10.TabIndex = 1;
            this.tabControlPanel10.TabItem = this.tabItem9;
            // 
            // TSharhA
            // 
            this.TSharhA.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhA.BackColor = System.Drawing.Color.White;
            this.TSharhA.Border.Class = "TextBoxBorder";
            this.TSharhA.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharhA.Location = new System.Drawing.Point(287, 100);
            this.TSharhA.MaxLength = 150;
            this.TSharhA.Name = "TSharhA";
            this.TSharhA.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TSharhA.Size = new System.Drawing.Size(392, 20);
            this.TSharhA.TabIndex = 279;
            this.TSharhA.TypeAll = fensaro.TypeAll.Text;
            this.TSharhA.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharhA.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
            // 
            // labelX38
            // 
            this.labelX38.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX38.AutoSize = true;
            this.labelX38.BackColor = System.Drawing.Color.Transparent;
            this.labelX38.Location = new System.Drawing.Point(714, 101);
            this.labelX38.Name = "labelX38";
            this.labelX38.Size = new System.Drawing.Size(24, 15);
            this.labelX38.TabIndex = 284;
            this.labelX38.Text = "شرح";
            // 
            // labelX37
            // 
            this.labelX37.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX37.AutoSize = true;
            this.labelX37.BackColor = System.Drawing.Color.Transparent;
            this.labelX37.Location = new System.Drawing.Point(529, 75);
            this.labelX37.Name = "labelX37";
            this.labelX37.Size = new System.Drawing.Size(39, 15);
            this.labelX37.TabIndex = 283;
            this.labelX37.Text = "متر مربع";
            // 
            // TDateTaA
            // 
            this.TDateTaA.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateTaA.BackColor = System.Drawing.Color.White;
            this.TDateTaA.Border.Class = "TextBoxBorder";
            this.TDateTaA.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateTaA.Location = new System.Drawing.Point(287, 48);
            this.TDateTaA.MaxLength = 10;
            this.TDateTaA.Name = "TDateTaA";
            this.TDateTaA.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TDateTaA.Size = new System.Drawing.Size(105, 20);
            this.TDateTaA.TabIndex = 276;
            this.TDateTaA.TypeAll = fensaro.TypeAll.Date;
            this.TDateTaA.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX36
            // 
            this.labelX36.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX36.AutoSize = true;
            this.labelX36.BackColor = System.Drawing.Color.Transparent;
            this.labelX36.Location = new System.Drawing.Point(398, 49);
            this.labelX36.Name = "labelX36";
            this.labelX36.Size = new System.Drawing.Size(52, 15);
            this.labelX36.TabIndex = 281;
            this.labelX36.Text = "تاریخ اجرا تا";
            // 
            // TDateAsA
            // 
            this.TDateAsA.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateAsA.BackColor = System.Drawing.Color.White;
            this.TDateAsA.Border.Class = "TextBoxBorder";
            this.TDateAsA.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateAsA.Location = new System.Drawing.Point(574, 48);
            this.TDateAsA.MaxLength = 10;
            this.TDateAsA.Name = "TDateAsA";
            this.TDateAsA.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TDateAsA.Size = new System.Drawing.Size(105, 20);
            this.TDateAsA.TabIndex = 275;
            this.TDateAsA.TypeAll = fensaro.TypeAll.Date;
            this.TDateAsA.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX35
            // 
            this.labelX35.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX35.AutoSize = true;
            this.labelX35.BackColor = System.Drawing.Color.Transparent;
            this.labelX35.Location = new System.Drawing.Point(685, 49);
            this.labelX35.Name = "labelX35";
            this.labelX35.Size = new System.Drawing.Size(53, 15);
            this.labelX35.TabIndex = 279;
            this.labelX35.Text = "تاریخ اجرا از";
            // 
            // TMabAt
            // 
            this.TMabAt.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabAt.BackColor = System.Drawing.Color.White;
            this.TMabAt.Border.Class = "TextBoxBorder";
            this.TMabAt.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabAt.Location = new System.Drawing.Point(287, 74);
            this.TMabAt.MaxLength = 10;
            this.TMabAt.Name = "TMabAt";
            this.TMabAt.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TMabAt.Size = new System.Drawing.Size(103, 20);
            this.TMabAt.TabIndex = 278;
            this.TMabAt.TypeAll = fensaro.TypeAll.Money;
            this.TMabAt.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX34
            // 
            this.labelX34.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX34.AutoSize = true;
            this.labelX34.BackColor = System.Drawing.Color.Transparent;
            this.labelX34.Location = new System.Drawing.Point(428, 75);
            this.labelX34.Name = "labelX34";
            this.labelX34.Size = new System.Drawing.Size(22, 15);
            this.labelX34.TabIndex = 277;
            this.labelX34.Text = "مبلغ";
            // 
            // TMasahatTaA
            // 
            this.TMasahatTaA.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMasahatTaA.BackColor = System.Drawing.Color.White;
            this.TMasahatTaA.Border.Class = "TextBoxBorder";
            this.TMasahatTaA.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMasahatTaA.Location = new System.Drawing.Point(574, 74);
            this.TMasahatTaA.MaxLength = 9;
            this.TMasahatTaA.Name = "TMasahatTaA";
            this.TMasahatTaA.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TMasahatTaA.Size = new System.Drawing.Size(105, 20);
            this.TMasahatTaA.TabIndex = 277;
            this.TMasahatTaA.TypeAll = fensaro.TypeAll.Text;
            this.TMasahatTaA.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMasahatTaA.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMasahatTaA_KeyPress);
            // 
            // labelX33
            // 
            this.labelX33.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX33.AutoSize = true;
            this.labelX33.BackColor = System.Drawing.Color.Transparent;
            this.labelX33.Location = new System.Drawing.Point(689, 75);
            this.labelX33.Name = "labelX33";
            this.labelX33.Size = new System.Drawing.Size(49, 15);
            this.labelX33.TabIndex = 275;
            this.labelX33.Text = "تا مساحت";
            // 
            // CoKA
            // 
            this.CoKA.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.CoKA.DisplayMember = "Text";
            this.CoKA.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoKA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoKA.FormattingEnabled = true;
            this.CoKA.ItemHeight = 14;
            this.CoKA.Items.AddRange(new object[] {
            this.comboItem21,
            this.comboItem22});
            this.CoKA.Location = new System.Drawing.Point(287, 22);
            this.CoKA.Name = "CoKA";
            this.CoKA.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoKA.Size = new System.Drawing.Size(392, 20);
            this.CoKA.TabIndex = 274;
            // 
            // comboItem21
            // 
            this.comboItem21.Text = "واحد مسکونی";
            this.comboItem21.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem21.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem22
            // 
            this.comboItem22.Text = "سایر واحدها";
            this.comboItem22.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem22.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX21
            // 
            this.labelX21.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX21.AutoSize = true;
            this.labelX21.BackColor = System.Drawing.Color.Transparent;
            this.labelX21.Location = new System.Drawing.Point(707, 25);
            this.labelX21.Name = "labelX21";
            this.labelX21.Size = new System.Drawing.Size(31, 15);
            this.labelX21.TabIndex = 273;
            this.labelX21.Text = "کاربری";
            // 
            // TIdDPA
            // 
            this.TIdDPA.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdDPA.BackColor = System.Drawing.Color.White;
            this.TIdDPA.Border.Class = "TextBoxBorder";
            this.TIdDPA.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdDPA.Location = new System.Drawing.Point(973, 4);
            this.TIdDPA.MaxLength = 10;
            this.TIdDPA.Name = "TIdDPA";
            this.TIdDPA.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TIdDPA.Size = new System.Drawing.Size(48, 20);
            this.TIdDPA.TabIndex = 271;
            this.TIdDPA.TypeAll = fensaro.TypeAll.number;
            this.TIdDPA.Visible = false;
            this.TIdDPA.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdDPA.TextChanged += new System.EventHandler(this.TIdDPA_TextChanged);
            // 
            // tabItem9
            // 
            this.tabItem9.AttachedControl = this.tabControlPanel10;
            this.tabItem9.Name = "tabItem9";
            this.tabItem9.Text = "ضرایب";
            // 
            // tabItem8
            // 
            this.tabItem8.AttachedControl = this.tabControlPanel8;
            this.tabItem8.Name = "tabItem8";
            this.tabItem8.Text = "آتش نشانی";
            this.tabItem8.Visible = false;
            // 
            // tabControlPanel11
            // 
            this.tabControlPanel11.Controls.Add(this.tabControl5);
            this.tabControlPanel11.Controls.Add(this.DgPA);
            this.tabControlPanel11.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel11.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel11.Name = "tabControlPanel11";
            this.tabControlPanel11.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel11.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel11.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel11.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
        }

        #endregion
    }
}
