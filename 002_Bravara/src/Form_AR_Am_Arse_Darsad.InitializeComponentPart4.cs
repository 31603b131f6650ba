/*
 * Sets up grids, inputs, tab pages and the toolbar of this form.
 */
using DevComponents.DotNetBar;
using DevComponents.DotNetBar.Controls;

namespace Bravara
{
    public partial class Form_AR_Am_Arse_Darsad
    {
            /// <summary>
            /// Grid layouts and toolbar icons load from the form's resources.
            /// </summary>
            private void InitializeComponentPart4()
        {
            Janus.Windows.GridEX.GridEXLayout gridEX7_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridEX8_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridEX3_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form_AR_Am_Arse_Darsad));
            // 
            // labelX51
            // 
            this.labelX51.BackColor = System.Drawing.Color.Transparent;
            this.labelX51.Location = new System.Drawing.Point(175, 505);
            this.labelX51.Name = "labelX51";
            this.labelX51.Size = new System.Drawing.Size(54, 16);
            this.labelX51.TabIndex = 303;
            this.labelX51.Text = "تاریخ اجرا تا";
            // 
            // gridEX7
            // 
            this.gridEX7.AlternatingColors = true;
            this.gridEX7.BackColor = System.Drawing.Color.WhiteSmoke;
            gridEX7_DesignTimeLayout.LayoutString = resources.GetString("gridEX7_DesignTimeLayout.LayoutString");
            this.gridEX7.DesignTimeLayout = gridEX7_DesignTimeLayout;
            this.gridEX7.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridEX7.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.gridEX7.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX7.GroupByBoxVisible = false;
            this.gridEX7.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.gridEX7.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.gridEX7.Location = new System.Drawing.Point(12, 4);
            this.gridEX7.Name = "gridEX7";
            this.gridEX7.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX7.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX7.ScrollBarWidth = 17;
            this.gridEX7.Size = new System.Drawing.Size(990, 460);
            this.gridEX7.TabIndex = 297;
            this.gridEX7.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // textboxX_chekad32
            // 
            this.textboxX_chekad32.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_chekad32.BackColor = System.Drawing.Color.White;
            this.textboxX_chekad32.Border.Class = "TextBoxBorder";
            this.textboxX_chekad32.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad32.Location = new System.Drawing.Point(716, 505);
            this.textboxX_chekad32.MaxLength = 150;
            this.textboxX_chekad32.Name = "textboxX_chekad32";
            this.textboxX_chekad32.Size = new System.Drawing.Size(110, 21);
            this.textboxX_chekad32.TabIndex = 295;
            this.textboxX_chekad32.TypeAll = fensaro.TypeAll.other;
            this.textboxX_chekad32.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX42
            // 
            this.labelX42.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX42.AutoSize = true;
            this.labelX42.BackColor = System.Drawing.Color.Transparent;
            this.labelX42.Location = new System.Drawing.Point(842, 505);
            this.labelX42.Name = "labelX42";
            this.labelX42.Size = new System.Drawing.Size(29, 16);
            this.labelX42.TabIndex = 294;
            this.labelX42.Text = "ضریب";
            // 
            // textboxX_chekad33
            // 
            this.textboxX_chekad33.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_chekad33.BackColor = System.Drawing.Color.White;
            this.textboxX_chekad33.Border.Class = "TextBoxBorder";
            this.textboxX_chekad33.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad33.Location = new System.Drawing.Point(86, 505);
            this.textboxX_chekad33.MaxLength = 150;
            this.textboxX_chekad33.Name = "textboxX_chekad33";
            this.textboxX_chekad33.Size = new System.Drawing.Size(83, 21);
            this.textboxX_chekad33.TabIndex = 293;
            this.textboxX_chekad33.TypeAll = fensaro.TypeAll.other;
            this.textboxX_chekad33.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX44
            // 
            this.labelX44.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX44.AutoSize = true;
            this.labelX44.BackColor = System.Drawing.Color.Transparent;
            this.labelX44.Location = new System.Drawing.Point(340, 505);
            this.labelX44.Name = "labelX44";
            this.labelX44.Size = new System.Drawing.Size(54, 16);
            this.labelX44.TabIndex = 291;
            this.labelX44.Text = "تاریخ اجرا از";
            // 
            // comboBoxEx3
            // 
            this.comboBoxEx3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx3.DisplayMember = "Text";
            this.comboBoxEx3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx3.FormattingEnabled = true;
            this.comboBoxEx3.ItemHeight = 15;
            this.comboBoxEx3.Items.AddRange(new object[] {
            this.comboItem12,
            this.comboItem15,
            this.comboItem24,
            this.comboItem25,
            this.comboItem26,
            this.comboItem27});
            this.comboBoxEx3.Location = new System.Drawing.Point(425, 478);
            this.comboBoxEx3.Name = "comboBoxEx3";
            this.comboBoxEx3.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx3.Size = new System.Drawing.Size(401, 21);
            this.comboBoxEx3.TabIndex = 290;
            // 
            // comboItem12
            // 
            this.comboItem12.Text = "تابلوهای نصب شده بررونما ،دیوار جانبی";
            this.comboItem12.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem12.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem15
            // 
            this.comboItem15.Text = "تابلوهای تجاری نصب شده در سر در واحد های تبلیغ کالاهای تجاری ایرانی";
            this.comboItem15.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem15.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem24
            // 
            this.comboItem24.Text = "تابلوهای تجاری نصب شده در سر در واحد های تبلیغ کالاهای تجاری خارجی";
            this.comboItem24.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem24.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem25
            // 
            this.comboItem25.Text = "تابلوهای تجاری نصب شده در سر درب با تبلیغ اشتراکی کالاهای داخلی وخارجی";
            this.comboItem25.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem25.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem26
            // 
            this.comboItem26.Text = "تابلوهای تجاری نصب شده در پمپ بنزین هاوپمپ گاز وسایر فضاهای روباز";
            this.comboItem26.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem26.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem27
            // 
            this.comboItem27.Text = "تابلوهای روان یاLED";
            this.comboItem27.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem27.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX45
            // 
            this.labelX45.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX45.AutoSize = true;
            this.labelX45.BackColor = System.Drawing.Color.Transparent;
            this.labelX45.Location = new System.Drawing.Point(832, 480);
            this.labelX45.Name = "labelX45";
            this.labelX45.Size = new System.Drawing.Size(39, 16);
            this.labelX45.TabIndex = 289;
            this.labelX45.Text = "نوع تابلو";
            // 
            // textboxX_chekad34
            // 
            this.textboxX_chekad34.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_chekad34.BackColor = System.Drawing.Color.White;
            this.textboxX_chekad34.Border.Class = "TextBoxBorder";
            this.textboxX_chekad34.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad34.Location = new System.Drawing.Point(251, 505);
            this.textboxX_chekad34.MaxLength = 150;
            this.textboxX_chekad34.Name = "textboxX_chekad34";
            this.textboxX_chekad34.Size = new System.Drawing.Size(83, 21);
            this.textboxX_chekad34.TabIndex = 288;
            this.textboxX_chekad34.TypeAll = fensaro.TypeAll.other;
            this.textboxX_chekad34.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad35
            // 
            this.textboxX_chekad35.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_chekad35.Border.Class = "TextBoxBorder";
            this.textboxX_chekad35.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad35.Location = new System.Drawing.Point(86, 532);
            this.textboxX_chekad35.MaxLength = 150;
            this.textboxX_chekad35.Name = "textboxX_chekad35";
            this.textboxX_chekad35.Size = new System.Drawing.Size(740, 21);
            this.textboxX_chekad35.TabIndex = 287;
            this.textboxX_chekad35.TypeAll = fensaro.TypeAll.other;
            this.textboxX_chekad35.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX46
            // 
            this.labelX46.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX46.AutoSize = true;
            this.labelX46.BackColor = System.Drawing.Color.Transparent;
            this.labelX46.Location = new System.Drawing.Point(846, 532);
            this.labelX46.Name = "labelX46";
            this.labelX46.Size = new System.Drawing.Size(25, 16);
            this.labelX46.TabIndex = 286;
            this.labelX46.Text = "شرح";
            // 
            // tabItem10
            // 
            this.tabItem10.AttachedControl = this.tabControlPanel10;
            this.tabItem10.Name = "tabItem10";
            this.tabItem10.Text = "ضریب تابلوهای تبلیغاتی";
            // 
            // tabControlPanel11
            // 
            this.tabControlPanel11.Controls.Add(this.gridEX8);
            this.tabControlPanel11.Controls.Add(this.textboxX_chekad41);
            this.tabControlPanel11.Controls.Add(this.textboxX_chekad40);
            this.tabControlPanel11.Controls.Add(this.textboxX_chekad36);
            this.tabControlPanel11.Controls.Add(this.labelX41);
            this.tabControlPanel11.Controls.Add(this.textboxX_chekad37);
            this.tabControlPanel11.Controls.Add(this.labelX47);
            this.tabControlPanel11.Controls.Add(this.labelX48);
            this.tabControlPanel11.Controls.Add(this.labelX49);
            this.tabControlPanel11.Controls.Add(this.textboxX_chekad38);
            this.tabControlPanel11.Controls.Add(this.textboxX_chekad39);
            this.tabControlPanel11.Controls.Add(this.labelX50);
            this.tabControlPanel11.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel11.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel11.Name = "tabControlPanel11";
            this.tabControlPanel11.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel11.Size = new System.Drawing.Size(1014, 570);
            this.tabControlPanel11.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel11.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel11.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel11.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel11.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel11.Style.GradientAngle = 90;
            this.tabControlPanel11.TabIndex = 9;
            this.tabControlPanel11.TabItem = this.tabItem11;
            // 
            // gridEX8
            // 
            this.gridEX8.AlternatingColors = true;
            this.gridEX8.BackColor = System.Drawing.Color.WhiteSmoke;
            gridEX8_DesignTimeLayout.LayoutString = resources.GetString("gridEX8_DesignTimeLayout.LayoutString");
            this.gridEX8.DesignTimeLayout = gridEX8_DesignTimeLayout;
            this.gridEX8.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridEX8.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.gridEX8.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX8.GroupByBoxVisible = false;
            this.gridEX8.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.gridEX8.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.gridEX8.Location = new System.Drawing.Point(12, 4);
            this.gridEX8.Name = "gridEX8";
            this.gridEX8.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX8.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX8.ScrollBarWidth = 17;
            this.gridEX8.Size = new System.Drawing.Size(990, 465);
            this.gridEX8.TabIndex = 308;
            this.gridEX8.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // textboxX_chekad41
            // 
            this.textboxX_chekad41.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_chekad41.BackColor = System.Drawing.Color.White;
            this.textboxX_chekad41.Border.Class = "TextBoxBorder";
            this.textboxX_chekad41.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad41.Location = new System.Drawing.Point(92, 483);
            this.textboxX_chekad41.MaxLength = 150;
            this.textboxX_chekad41.Name = "textboxX_chekad41";
            this.textboxX_chekad41.Size = new System.Drawing.Size(631, 21);
            this.textboxX_chekad41.TabIndex = 307;
            this.textboxX_chekad41.TypeAll = fensaro.TypeAll.other;
            this.textboxX_chekad41.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad40
            // 
            this.textboxX_chekad40.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_chekad40.BackColor = System.Drawing.Color.White;
            this.textboxX_chekad40.Border.Class = "TextBoxBorder";
            this.textboxX_chekad40.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad40.Location = new System.Drawing.Point(722, 483);
            this.textboxX_chekad40.MaxLength = 150;
            this.textboxX_chekad40.Name = "textboxX_chekad40";
            this.textboxX_chekad40.Size = new System.Drawing.Size(110, 21);
            this.textboxX_chekad40.TabIndex = 306;
            this.textboxX_chekad40.TypeAll = fensaro.TypeAll.other;
            this.textboxX_chekad40.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.textboxX_chekad40.WatermarkText = "انتخاب با F1";
            // 
            // textboxX_chekad36
            // 
            this.textboxX_chekad36.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_chekad36.BackColor = System.Drawing.Color.White;
            this.textboxX_chekad36.Border.Class = "TextBoxBorder";
            this.textboxX_chekad36.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad36.Location = new System.Drawing.Point(722, 510);
            this.textboxX_chekad36.MaxLength = 150;
            this.textboxX_chekad36.Name = "textboxX_chekad36";
            this.textboxX_chekad36.Size = new System.Drawing.Size(110, 21);
            this.textboxX_chekad36.TabIndex = 305;
            this.textboxX_chekad36.TypeAll = fensaro.TypeAll.other;
            this.textboxX_chekad36.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX41
            // 
            this.labelX41.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX41.AutoSize = true;
            this.labelX41.BackColor = System.Drawing.Color.Transparent;
            this.labelX41.Location = new System.Drawing.Point(851, 512);
            this.labelX41.Name = "labelX41";
            this.labelX41.Size = new System.Drawing.Size(61, 16);
            this.labelX41.TabIndex = 304;
            this.labelX41.Text = "مبلغ ساعتی";
            // 
            // textboxX_chekad37
            // 
            this.textboxX_chekad37.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_chekad37.BackColor = System.Drawing.Color.White;
            this.textboxX_chekad37.Border.Class = "TextBoxBorder";
            this.textboxX_chekad37.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad37.Location = new System.Drawing.Point(92, 510);
            this.textboxX_chekad37.MaxLength = 150;
            this.textboxX_chekad37.Name = "textboxX_chekad37";
            this.textboxX_chekad37.Size = new System.Drawing.Size(83, 21);
            this.textboxX_chekad37.TabIndex = 303;
            this.textboxX_chekad37.TypeAll = fensaro.TypeAll.other;
            this.textboxX_chekad37.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX47
            // 
            this.labelX47.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX47.AutoSize = true;
            this.labelX47.BackColor = System.Drawing.Color.Transparent;
            this.labelX47.Location = new System.Drawing.Point(181, 510);
            this.labelX47.Name = "labelX47";
            this.labelX47.Size = new System.Drawing.Size(54, 16);
            this.labelX47.TabIndex = 302;
            this.labelX47.Text = "تاریخ اجرا تا";
            // 
            // labelX48
            // 
            this.labelX48.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX48.AutoSize = true;
            this.labelX48.BackColor = System.Drawing.Color.Transparent;
            this.labelX48.Location = new System.Drawing.Point(346, 510);
            this.labelX48.Name = "labelX48";
            this.labelX48.Size = new System.Drawing.Size(54, 16);
            this.labelX48.TabIndex = 301;
            this.labelX48.Text = "تاریخ اجرا از";
            // 
            // labelX49
            // 
            this.labelX49.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX49.AutoSize = true;
            this.labelX49.BackColor = System.Drawing.Color.Transparent;
            this.labelX49.Location = new System.Drawing.Point(838, 485);
            this.labelX49.Name = "labelX49";
            this.labelX49.Size = new System.Drawing.Size(74, 16);
            this.labelX49.TabIndex = 299;
            this.labelX49.Text = "نوع ماشین آلات";
            // 
            // textboxX_chekad38
            // 
            this.textboxX_chekad38.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_chekad38.BackColor = System.Drawing.Color.White;
            this.textboxX_chekad38.Border.Class = "TextBoxBorder";
            this.textboxX_chekad38.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad38.Location = new System.Drawing.Point(257, 510);
            this.textboxX_chekad38.MaxLength = 150;
            this.textboxX_chekad38.Name = "textboxX_chekad38";
            this.textboxX_chekad38.Size = new System.Drawing.Size(83, 21);
            this.textboxX_chekad38.TabIndex = 298;
            this.textboxX_chekad38.TypeAll = fensaro.TypeAll.other;
            this.textboxX_chekad38.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_chekad39
            // 
            this.textboxX_chekad39.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_chekad39.Border.Class = "TextBoxBorder";
            this.textboxX_chekad39.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad39.Location = new System.Drawing.Point(92, 537);
            this.textboxX_chekad39.MaxLength = 150;
            this.textboxX_chekad39.Name = "textboxX_chekad39";
            this.textboxX_chekad39.Size = new System.Drawing.Size(740, 21);
            this.textboxX_chekad39.TabIndex = 297;
            this.textboxX_chekad39.TypeAll = fensaro.TypeAll.other;
            this.textboxX_chekad39.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX50
            // 
            this.labelX50.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX50.AutoSize = true;
            this.labelX50.BackColor = System.Drawing.Color.Transparent;
            this.labelX50.Location = new System.Drawing.Point(887, 539);
            this.labelX50.Name = "labelX50";
            this.labelX50.Size = new System.Drawing.Size(25, 16);
            this.labelX50.TabIndex = 296;
            this.labelX50.Text = "شرح";
            // 
            // tabItem11
            // 
            this.tabItem11.AttachedControl = this.tabControlPanel11;
            this.tabItem11.Name = "tabItem11";
            this.tabItem11.Text = "کرایه ماشین آلات";
            // 
            // tabControlPanel5
            // 
            this.tabControlPanel5.Controls.Add(this.tabControl4);
            this.tabControlPanel5.Controls.Add(this.gridEX3);
            this.tabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel5.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel5.Name = "tabControlPanel5";
            this.tabControlPanel5.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel5.Size = new System.Drawing.Size(1014, 570);
            this.tabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel5.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel5.Style.GradientAngle = 90;
            this.tabControlPanel5.TabIndex = 3;
            this.tabControlPanel5.TabItem = this.tabItem5;
            // 
            // tabControl4
            // 
            this.tabControl4.CanReorderTabs = true;
            this.tabControl4.Controls.Add(this.tabControlPanel6);
            this.tabControl4.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl4.Location = new System.Drawing.Point(1, 449);
            this.tabControl4.Name = "tabControl4";
            this.tabControl4.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl4.SelectedTabIndex = 0;
            this.tabControl4.Size = new System.Drawing.Size(1012, 120);
            this.tabControl4.TabIndex = 198;
            this.tabControl4.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl4.Tabs.Add(this.tabItem6);
            this.tabControl4.TabsVisible = false;
            this.tabControl4.Text = "tabControl4";
            // 
            // tabControlPanel6
            // 
            this.tabControlPanel6.Controls.Add(this.checkBoxX2);
            this.tabControlPanel6.Controls.Add(this.labelX2);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad7);
            this.tabControlPanel6.Controls.Add(this.labelX8);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad6);
            this.tabControlPanel6.Controls.Add(this.labelX7);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad8);
            this.tabControlPanel6.Controls.Add(this.labelX4);
            this.tabControlPanel6.Controls.Add(this.textboxX_chekad9);
            this.tabControlPanel6.Controls.Add(this.labelX6);
            this.tabControlPanel6.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel6.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel6.Name = "tabControlPanel6";
            this.tabControlPanel6.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel6.Size = new System.Drawing.Size(1012, 94);
            this.tabControlPanel6.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel6.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel6.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel6.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel6.Style.GradientAngle = 90;
            this.tabControlPanel6.TabIndex = 1;
            this.tabControlPanel6.TabItem = this.tabItem6;
            // 
            // checkBoxX2
            // 
            this.checkBoxX2.AutoSize = true;
            this.checkBoxX2.BackColor = System.Drawing.Color.Transparent;
            this.checkBoxX2.Location = new System.Drawing.Point(102, 29);
            this.checkBoxX2.Name = "checkBoxX2";
            this.checkBoxX2.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.checkBoxX2.Size = new System.Drawing.Size(60, 16);
            this.checkBoxX2.TabIndex = 235;
            this.checkBoxX2.Text = "غیر فعال";
            // 
            // labelX2
            // 
            this.labelX2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX2.AutoSize = true;
            this.labelX2.BackColor = System.Drawing.Color.Transparent;
            this.labelX2.Location = new System.Drawing.Point(205, 25);
            this.labelX2.Name = "labelX2";
            this.labelX2.Size = new System.Drawing.Size(13, 16);
            this.labelX2.TabIndex = 221;
            this.labelX2.Text = "%";
            // 
            // textboxX_chekad7
            // 
            this.textboxX_chekad7.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_chekad7.Border.Class = "TextBoxBorder";
            this.textboxX_chekad7.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad7.Location = new System.Drawing.Point(400, 24);
            this.textboxX_chekad7.MaxLength = 150;
            this.textboxX_chekad7.Name = "textboxX_chekad7";
            this.textboxX_chekad7.Size = new System.Drawing.Size(137, 21);
            this.textboxX_chekad7.TabIndex = 220;
            this.textboxX_chekad7.TypeAll = fensaro.TypeAll.other;
            this.textboxX_chekad7.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.textboxX_chekad7.WatermarkText = "متر مربع";
            // 
            // labelX8
            // 
            this.labelX8.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX8.AutoSize = true;
            this.labelX8.BackColor = System.Drawing.Color.Transparent;
            this.labelX8.Location = new System.Drawing.Point(543, 25);
            this.labelX8.Name = "labelX8";
            this.labelX8.Size = new System.Drawing.Size(33, 16);
            this.labelX8.TabIndex = 219;
            this.labelX8.Text = "تا متراژ";
            // 
            // textboxX_chekad6
            // 
            this.textboxX_chekad6.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_chekad6.BackColor = System.Drawing.Color.White;
            this.textboxX_chekad6.Border.Class = "TextBoxBorder";
            this.textboxX_chekad6.Enabled = false;
            this.textboxX_chekad6.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad6.Location = new System.Drawing.Point(633, 24);
            this.textboxX_chekad6.MaxLength = 150;
            this.textboxX_chekad6.Name = "textboxX_chekad6";
            this.textboxX_chekad6.Size = new System.Drawing.Size(137, 21);
            this.textboxX_chekad6.TabIndex = 218;
            this.textboxX_chekad6.TypeAll = fensaro.TypeAll.other;
            this.textboxX_chekad6.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.textboxX_chekad6.WatermarkText = "متر مربع";
            // 
            // labelX7
            // 
            this.labelX7.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX7.AutoSize = true;
            this.labelX7.BackColor = System.Drawing.Color.Transparent;
            this.labelX7.Location = new System.Drawing.Point(776, 25);
            this.labelX7.Name = "labelX7";
            this.labelX7.Size = new System.Drawing.Size(33, 16);
            this.labelX7.TabIndex = 217;
            this.labelX7.Text = "از متراژ";
            // 
            // textboxX_chekad8
            // 
            this.textboxX_chekad8.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_chekad8.Border.Class = "TextBoxBorder";
            this.textboxX_chekad8.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad8.Location = new System.Drawing.Point(205, 50);
            this.textboxX_chekad8.MaxLength = 150;
            this.textboxX_chekad8.Name = "textboxX_chekad8";
            this.textboxX_chekad8.Size = new System.Drawing.Size(565, 21);
            this.textboxX_chekad8.TabIndex = 216;
            this.textboxX_chekad8.TypeAll = fensaro.TypeAll.other;
            this.textboxX_chekad8.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX4
            // 
            this.labelX4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX4.AutoSize = true;
            this.labelX4.BackColor = System.Drawing.Color.Transparent;
            this.labelX4.Location = new System.Drawing.Point(784, 51);
            this.labelX4.Name = "labelX4";
            this.labelX4.Size = new System.Drawing.Size(25, 16);
            this.labelX4.TabIndex = 215;
            this.labelX4.Text = "شرح";
            // 
            // textboxX_chekad9
            // 
            this.textboxX_chekad9.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_chekad9.Border.Class = "TextBoxBorder";
            this.textboxX_chekad9.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_chekad9.Location = new System.Drawing.Point(222, 24);
            this.textboxX_chekad9.MaxLength = 150;
            this.textboxX_chekad9.Name = "textboxX_chekad9";
            this.textboxX_chekad9.Size = new System.Drawing.Size(59, 21);
            this.textboxX_chekad9.TabIndex = 211;
            this.textboxX_chekad9.TypeAll = fensaro.TypeAll.other;
            this.textboxX_chekad9.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX6
            // 
            this.labelX6.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX6.AutoSize = true;
            this.labelX6.BackColor = System.Drawing.Color.Transparent;
            this.labelX6.Location = new System.Drawing.Point(287, 25);
            this.labelX6.Name = "labelX6";
            this.labelX6.Size = new System.Drawing.Size(59, 16);
            this.labelX6.TabIndex = 209;
            this.labelX6.Text = "درصد اضافی";
            // 
            // tabItem6
            // 
            this.tabItem6.AttachedControl = this.tabControlPanel6;
            this.tabItem6.Name = "tabItem6";
            this.tabItem6.Text = "مازاد متراژ پایه";
            // 
            // gridEX3
            // 
            this.gridEX3.AlternatingColors = true;
            this.gridEX3.BackColor = System.Drawing.Color.WhiteSmoke;
            gridEX3_DesignTimeLayout.LayoutString = resources.GetString("gridEX3_DesignTimeLayout.LayoutString");
            this.gridEX3.DesignTimeLayout = gridEX3_DesignTimeLayout;
            this.gridEX3.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridEX3.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.gridEX3.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX3.GroupByBoxVisible = false;
            this.gridEX3.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.gridEX3.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.gridEX3.Location = new System.Drawing.Point(1, 1);
            this.gridEX3.Name = "gridEX3";
            this.gridEX3.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX3.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX3.ScrollBarWidth = 17;
            this.gridEX3.Size = new System.Drawing.Size(1012, 415);
            this.gridEX3.TabIndex = 193;
            this.gridEX3.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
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
            this.SaveToolStripButton,
            this.toolStripButton3,
            this.ToolStripButton1,
            this.NewToolStripButton,
            this.PrintToolStripButton,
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
            // 
            // toolStripButton3
            // 
            this.toolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.toolStripButton3.Image = ((System.Drawing.Image)(resources.GetObject("toolStripButton3.Image")));
            this.toolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.toolStripButton3.Name = "toolStripButton3";
            this.toolStripButton3.Size = new System.Drawing.Size(23, 22);
            this.toolStripButton3.Text = "اصلاح - F8";
            // 
            // ToolStripButton1
            // 
            this.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.ToolStripButton1.Image = ((System.Drawing.Image)(resources.GetObject("ToolStripButton1.Image")));
            this.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.ToolStripButton1.Name = "ToolStripButton1";
            this.ToolStripButton1.Size = new System.Drawing.Size(23, 22);
            this.ToolStripButton1.Text = "&حذف - F5";
            // 
            // NewToolStripButton
            // 
            this.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.NewToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("NewToolStripButton.Image")));
            this.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.NewToolStripButton.Name = "NewToolStripButton";
            this.NewToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.NewToolStripButton.Text = "&جدید - F2";
            // 
            // PrintToolStripButton
            // 
            this.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.PrintToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("PrintToolStripButton.Image")));
            this.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.PrintToolStripButton.Name = "PrintToolStripButton";
            this.PrintToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.PrintToolStripButton.Text = "&چاپ - F6";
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
            // tabItem15
            // 
            this.tabItem15.AttachedControl = this.tabControlPanel16;
            this.tabItem15.Name = "tabItem15";
            this.tabItem15.Text = "حفاری - سپهری";
            // 
            // tabControlPanel16
            // 
            this.tabControlPanel16.Controls.Add(this.gridEX13);
            this.tabControlPanel16.Controls.Add(this.labelX62);
            this.tabControlPanel16.Controls.Add(this.comboBoxEx10);
            this.tabControlPanel16.Controls.Add(this.textboxX_chekad53);
            this.tabControlPanel16.Controls.Add(this.labelX71);
            this.tabControlPanel16.Controls.Add(this.labelX72);
            this.tabControlPanel16.Controls.Add(this.textboxX_chekad60);
            this.tabControlPanel16.Controls.Add(this.textboxX_chekad62);
            this.tabControlPanel16.Controls.Add(this.labelX74);
            this.tabControlPanel16.Controls.Add(this.textboxX_chekad63);
            this.tabControlPanel16.Controls.Add(this.labelX75);
            this.tabControlPanel16.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel16.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel16.Name = "tabControlPanel16";
            this.tabControlPanel16.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel16.Size = new System.Drawing.Size(1014, 570);
            this.tabControlPanel16.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel16.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel16.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel16.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel16.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel16.Style.GradientAngle = 90;
            this.tabControlPanel16.TabIndex = 13;
            this.tabControlPanel16.TabItem = this.tabItem15;
            // 
            // labelX62
            // 
            this.labelX62.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX62.AutoSize = true;
            this.labelX62.BackColor = System.Drawing.Color.Transparent;
            this.labelX62.Location = new System.Drawing.Point(768, 487);
            this.labelX62.Name = "labelX62";
            this.labelX62.Size = new System.Drawing.Size(50, 16);
            this.labelX62.TabIndex = 347;
            this.labelX62.Text = "نوع حفاری";
            // 
            // comboBoxEx10
            // 
            this.comboBoxEx10.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx10.DisplayMember = "Text";
            this.comboBoxEx10.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx10.FormattingEnabled = true;
            this.comboBoxEx10.ItemHeight = 15;
            this.comboBoxEx10.Items.AddRange(new object[] {
            this.comboItem52,
            this.comboItem53,
            this.comboItem54,
            this.comboItem55,
            this.comboItem56});
            this.comboBoxEx10.Location = new System.Drawing.Point(474, 484);
            this.comboBoxEx10.Name = "comboBoxEx10";
            this.comboBoxEx10.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
        }
    }
}
