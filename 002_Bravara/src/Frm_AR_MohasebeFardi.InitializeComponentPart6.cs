/*
 * Sets layout, combo items and event handlers for controls across several tab panels.
 */
namespace Bravara
{
    partial class Frm_AR_MohasebeFardi
    {
        /// <summary>
        /// Dg4 and Dg5 load their grid layouts from the form's resources.
        /// </summary>
        void InitializeComponentPart6()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_MohasebeFardi));
            Janus.Windows.GridEX.GridEXLayout Dg4_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout Dg5_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();

            // 
            // labelX68
            // 
            this.labelX68.Location = new System.Drawing.Point(894, 248);
            this.labelX68.Name = "labelX68";
            this.labelX68.Size = new System.Drawing.Size(115, 15);
            this.labelX68.TabIndex = 409;
            this.labelX68.Text = "عوارض توسعه فضای سبز";

            // 
            // CoZavabet3
            // 
            this.CoZavabet3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.CoZavabet3.DisplayMember = "Text";
            this.CoZavabet3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoZavabet3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoZavabet3.FormattingEnabled = true;
            this.CoZavabet3.ItemHeight = 14;
            this.CoZavabet3.Items.AddRange(new object[] {
            this.comboItem49,
            this.comboItem50});
            this.CoZavabet3.Location = new System.Drawing.Point(11, 67);
            this.CoZavabet3.Name = "CoZavabet3";
            this.CoZavabet3.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoZavabet3.Size = new System.Drawing.Size(246, 20);
            this.CoZavabet3.TabIndex = 8;
            this.CoZavabet3.SelectedIndexChanged += new System.EventHandler(this.CoZavabet3_SelectedIndexChanged);
            this.CoZavabet3.KeyDown += new System.Windows.Forms.KeyEventHandler(this.CoZavabet3_KeyDown);
            // 
            // comboItem49
            // 
            this.comboItem49.Text = "مطابق ضوابط";
            this.comboItem49.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem49.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem50
            // 
            this.comboItem50.Text = "خارج از ضوابط";
            this.comboItem50.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem50.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX105
            // 
            this.labelX105.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX105.AutoSize = true;
            this.labelX105.BackColor = System.Drawing.Color.Transparent;
            this.labelX105.Location = new System.Drawing.Point(332, 67);
            this.labelX105.Name = "labelX105";
            this.labelX105.Size = new System.Drawing.Size(28, 15);
            this.labelX105.TabIndex = 392;
            this.labelX105.Text = "ضوابط";
            // 
            // Co1_4
            // 
            this.Co1_4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Co1_4.DisplayMember = "Text";
            this.Co1_4.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.Co1_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.Co1_4.FormattingEnabled = true;
            this.Co1_4.ItemHeight = 14;
            this.Co1_4.Items.AddRange(new object[] {
            this.comboItem51,
            this.comboItem52,
            this.comboItem53,
            this.comboItem54,
            this.comboItem55,
            this.comboItem56,
            this.comboItem57,
            this.comboItem58});
            this.Co1_4.Location = new System.Drawing.Point(478, 39);
            this.Co1_4.Name = "Co1_4";
            this.Co1_4.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Co1_4.Size = new System.Drawing.Size(402, 20);
            this.Co1_4.TabIndex = 3;
            this.Co1_4.SelectedIndexChanged += new System.EventHandler(this.Co1_4_SelectedIndexChanged);
            this.Co1_4.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co1_4_KeyDown);
            // 
            // comboItem51
            // 
            this.comboItem51.Text = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
            this.comboItem51.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem51.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem52
            // 
            this.comboItem52.Text = "مجتمع مسکونی (چند واحدی)";
            this.comboItem52.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem52.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem53
            // 
            this.comboItem53.Text = "تجاری، مجتمع تجاری متمرکز";
            this.comboItem53.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem53.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem54
            // 
            this.comboItem54.Text = "اداری";
            this.comboItem54.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem54.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem55
            // 
            this.comboItem55.Text = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
            this.comboItem55.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem55.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem56
            // 
            this.comboItem56.Text = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
            this.comboItem56.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem56.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem57
            // 
            this.comboItem57.Text = "کاربری صنعتی، صنعتی-تأسیساتی";
            this.comboItem57.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem57.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem58
            // 
            this.comboItem58.Text = "اصطبل، محل نگهداری دام، انبار، سایبان";
            this.comboItem58.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem58.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // TSharh4
            // 
            this.TSharh4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh4.BackColor = System.Drawing.Color.White;
            this.TSharh4.Border.Class = "TextBoxBorder";
            this.TSharh4.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharh4.Location = new System.Drawing.Point(11, 325);
            this.TSharh4.MaxLength = 150;
            this.TSharh4.Name = "TSharh4";
            this.TSharh4.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TSharh4.Size = new System.Drawing.Size(878, 20);
            this.TSharh4.TabIndex = 34;
            this.TSharh4.TypeAll = fensaro.TypeAll.String;
            this.TSharh4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX107
            // 
            this.labelX107.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX107.AutoSize = true;
            this.labelX107.BackColor = System.Drawing.Color.Transparent;
            this.labelX107.Location = new System.Drawing.Point(979, 43);
            this.labelX107.Name = "labelX107";
            this.labelX107.Size = new System.Drawing.Size(31, 15);
            this.labelX107.TabIndex = 388;
            this.labelX107.Text = "کاربری";
            // 
            // labelX110
            // 
            this.labelX110.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX110.AutoSize = true;
            this.labelX110.BackColor = System.Drawing.Color.Transparent;
            this.labelX110.Location = new System.Drawing.Point(95, 40);
            this.labelX110.Name = "labelX110";
            this.labelX110.Size = new System.Drawing.Size(50, 15);
            this.labelX110.TabIndex = 382;
            this.labelX110.Text = "تاریخ اعتبار";
            // 
            // labelX111
            // 
            this.labelX111.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX111.AutoSize = true;
            this.labelX111.BackColor = System.Drawing.Color.Transparent;
            this.labelX111.Location = new System.Drawing.Point(298, 40);
            this.labelX111.Name = "labelX111";
            this.labelX111.Size = new System.Drawing.Size(62, 15);
            this.labelX111.TabIndex = 381;
            this.labelX111.Text = "تاریخ محاسبه";
            // 
            // TDate4
            // 
            this.TDate4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate4.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDate4.Border.Class = "TextBoxBorder";
            this.TDate4.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDate4.Location = new System.Drawing.Point(158, 39);
            this.TDate4.MaxLength = 10;
            this.TDate4.Name = "TDate4";
            this.TDate4.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TDate4.Size = new System.Drawing.Size(99, 20);
            this.TDate4.TabIndex = 4;
            this.TDate4.TypeAll = fensaro.TypeAll.ShamsiDate;
            this.TDate4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX112
            // 
            this.labelX112.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX112.AutoSize = true;
            this.labelX112.BackColor = System.Drawing.Color.Transparent;
            this.labelX112.Location = new System.Drawing.Point(908, 18);
            this.labelX112.Name = "labelX112";
            this.labelX112.Size = new System.Drawing.Size(102, 15);
            this.labelX112.TabIndex = 379;
            this.labelX112.Text = "شماره پلاک ثبتی ملک";
            // 
            // TShSabti2
            // 
            this.TShSabti2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TShSabti2.BackColor = System.Drawing.Color.LemonChiffon;
            this.TShSabti2.Border.Class = "TextBoxBorder";
            this.TShSabti2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TShSabti2.Location = new System.Drawing.Point(478, 13);
            this.TShSabti2.MaxLength = 150;
            this.TShSabti2.Name = "TShSabti2";
            this.TShSabti2.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TShSabti2.ReadOnly = true;
            this.TShSabti2.Size = new System.Drawing.Size(402, 20);
            this.TShSabti2.TabIndex = 1;
            this.TShSabti2.TypeAll = fensaro.TypeAll.String;
            this.TShSabti2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TShSabti2.WatermarkText = "انتخاب با F1";
            this.TShSabti2.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TShSabti2_KeyDown);
            // 
            // TId4
            // 
            this.TId4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId4.BackColor = System.Drawing.Color.White;
            this.TId4.Border.Class = "TextBoxBorder";
            this.TId4.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TId4.Location = new System.Drawing.Point(301, 194);
            this.TId4.MaxLength = 9;
            this.TId4.Name = "TId4";
            this.TId4.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TId4.ShortcutsEnabled = false;
            this.TId4.Size = new System.Drawing.Size(30, 20);
            this.TId4.TabIndex = 0;
            this.TId4.TypeAll = fensaro.TypeAll.Int;
            this.TId4.Visible = false;
            this.TId4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId4.TextChanged += new System.EventHandler(this.TId4_TextChanged);
            // 
            // buttonX6
            // 
            this.buttonX6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX6.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.buttonX6.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta;
            this.buttonX6.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.buttonX6.Image = ((System.Drawing.Image)(resources.GetObject("buttonX6.Image")));
            this.buttonX6.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.buttonX6.Location = new System.Drawing.Point(120, 194);
            this.buttonX6.Name = "buttonX6";
            this.buttonX6.Size = new System.Drawing.Size(110, 24);
            this.buttonX6.TabIndex = 451;
            this.buttonX6.Text = "حذف محاسبه";
            this.buttonX6.Click += new System.EventHandler(this.buttonX6_Click);
            // 
            // BtnMohasebe4
            // 
            this.BtnMohasebe4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnMohasebe4.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnMohasebe4.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta;
            this.BtnMohasebe4.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnMohasebe4.Image = ((System.Drawing.Image)(resources.GetObject("BtnMohasebe4.Image")));
            this.BtnMohasebe4.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnMohasebe4.Location = new System.Drawing.Point(11, 194);
            this.BtnMohasebe4.Name = "BtnMohasebe4";
            this.BtnMohasebe4.Size = new System.Drawing.Size(103, 24);
            this.BtnMohasebe4.TabIndex = 450;
            this.BtnMohasebe4.Text = "محاسبه";
            this.BtnMohasebe4.Click += new System.EventHandler(this.BtnMohasebe4_Click);
            // 
            // tabItem8
            // 
            this.tabItem8.AttachedControl = this.tabControlPanel8;
            this.tabItem8.Name = "tabItem8";
            this.tabItem8.Text = "مشخصات ";
            // 
            // Dg4
            // 
            this.Dg4.AlternatingColors = true;
            this.Dg4.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.Dg4.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg4_DesignTimeLayout.LayoutString = resources.GetString("Dg4_DesignTimeLayout.LayoutString");
            this.Dg4.DesignTimeLayout = Dg4_DesignTimeLayout;
            this.Dg4.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg4.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg4.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg4.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg4.GroupByBoxVisible = false;
            this.Dg4.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg4.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg4.Location = new System.Drawing.Point(1, 0);
            this.Dg4.Name = "Dg4";
            this.Dg4.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg4.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg4.ScrollBarWidth = 17;
            this.Dg4.Size = new System.Drawing.Size(1018, 215);
            this.Dg4.TabIndex = 190;
            this.Dg4.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // tabItem6
            // 
            this.tabItem6.AttachedControl = this.tabControlPanel6;
            this.tabItem6.Name = "tabItem6";
            this.tabItem6.Text = "عوارض تجدید پروانه";
            // 
            // tabControlPanel9
            // 
            this.tabControlPanel9.Controls.Add(this.tabControl6);
            this.tabControlPanel9.Controls.Add(this.Dg5);
            this.tabControlPanel9.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel9.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel9.Name = "tabControlPanel9";
            this.tabControlPanel9.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel9.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel9.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel9.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel9.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel9.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel9.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel9.Style.GradientAngle = 90;
            this.tabControlPanel9.TabIndex = 5;
            this.tabControlPanel9.TabItem = this.tabItem9;
            // 
            // tabControl6
            // 
            this.tabControl6.BackColor = System.Drawing.Color.Transparent;
            this.tabControl6.CanReorderTabs = true;
            this.tabControl6.Controls.Add(this.tabControlPanel10);
            this.tabControl6.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl6.Location = new System.Drawing.Point(1, 394);
            this.tabControl6.Name = "tabControl6";
            this.tabControl6.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl6.SelectedTabIndex = 0;
            this.tabControl6.Size = new System.Drawing.Size(1018, 204);
            this.tabControl6.TabIndex = 193;
            this.tabControl6.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl6.Tabs.Add(this.tabItem10);
            this.tabControl6.TabsVisible = false;
            this.tabControl6.Text = "مشخصات مکان خصوصی";
            // 
            // tabControlPanel10
            // 
            this.tabControlPanel10.Controls.Add(this.comboTakhfif5);
            this.tabControlPanel10.Controls.Add(this.labelX196);
            this.tabControlPanel10.Controls.Add(this.BtnDel5);
            this.tabControlPanel10.Controls.Add(this.BtnMohasebe5);
            this.tabControlPanel10.Controls.Add(this.labelX127);
            this.tabControlPanel10.Controls.Add(this.TMT5);
            this.tabControlPanel10.Controls.Add(this.TAvarezKarshenasi5);
            this.tabControlPanel10.Controls.Add(this.labelX126);
            this.tabControlPanel10.Controls.Add(this.MohatPay5);
            this.tabControlPanel10.Controls.Add(this.labelX116);
            this.tabControlPanel10.Controls.Add(this.TNameShakhash5);
            this.tabControlPanel10.Controls.Add(this.TZirBana);
            this.tabControlPanel10.Controls.Add(this.labelX117);
            this.tabControlPanel10.Controls.Add(this.TDT5);
            this.tabControlPanel10.Controls.Add(this.labelX118);
            this.tabControlPanel10.Controls.Add(this.TMabkol5);
            this.tabControlPanel10.Controls.Add(this.labelX119);
            this.tabControlPanel10.Controls.Add(this.ChSaken5);
            this.tabControlPanel10.Controls.Add(this.labelX120);
            this.tabControlPanel10.Controls.Add(this.TMabAvarez5);
            this.tabControlPanel10.Controls.Add(this.TSumAvarez5);
            this.tabControlPanel10.Controls.Add(this.labelX121);
            this.tabControlPanel10.Controls.Add(this.labelX122);
            this.tabControlPanel10.Controls.Add(this.TSharh5);
            this.tabControlPanel10.Controls.Add(this.labelX123);
            this.tabControlPanel10.Controls.Add(this.labelX124);
            this.tabControlPanel10.Controls.Add(this.TDate5);
            this.tabControlPanel10.Controls.Add(this.labelX125);
            this.tabControlPanel10.Controls.Add(this.TShSabti5);
            this.tabControlPanel10.Controls.Add(this.TId5);
            this.tabControlPanel10.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel10.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel10.Name = "tabControlPanel10";
            this.tabControlPanel10.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel10.Size = new System.Drawing.Size(1018, 178);
            this.tabControlPanel10.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel10.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel10.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel10.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel10.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel10.Style.GradientAngle = 90;
            this.tabControlPanel10.TabIndex = 1;
            this.tabControlPanel10.TabItem = this.tabItem10;
            // 
            // comboTakhfif5
            // 
            this.comboTakhfif5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboTakhfif5.DisplayMember = "Text";
            this.comboTakhfif5.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboTakhfif5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboTakhfif5.FormattingEnabled = true;
            this.comboTakhfif5.ItemHeight = 14;
            this.comboTakhfif5.Items.AddRange(new object[] {
            this.comboItem154,
            this.comboItem155,
            this.comboItem156,
            this.comboItem157});
            this.comboTakhfif5.Location = new System.Drawing.Point(550, 120);
            this.comboTakhfif5.Name = "comboTakhfif5";
            this.comboTakhfif5.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboTakhfif5.Size = new System.Drawing.Size(125, 20);
            this.comboTakhfif5.TabIndex = 12;
            this.comboTakhfif5.SelectedIndexChanged += new System.EventHandler(this.comboTakhfif5_SelectedIndexChanged);
            // 
            // comboItem154
            // 
            this.comboItem154.Text = "افراد بهزیستی";
            this.comboItem154.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem154.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem155
            // 
            this.comboItem155.Text = "کمیته امداد";
            this.comboItem155.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem155.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem156
            // 
            this.comboItem156.Text = "مجوز شورا";
            this.comboItem156.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem156.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem157
            // 
            this.comboItem157.Text = "ندارد";
            this.comboItem157.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem157.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX196
            // 
            this.labelX196.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX196.AutoSize = true;
            this.labelX196.BackColor = System.Drawing.Color.Transparent;
            this.labelX196.Location = new System.Drawing.Point(676, 123);
            this.labelX196.Name = "labelX196";
            this.labelX196.Size = new System.Drawing.Size(63, 15);
            this.labelX196.TabIndex = 10000140;
            this.labelX196.Text = "شرایط تخفیف";
            // 
            // BtnDel5
            // 
            this.BtnDel5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnDel5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnDel5.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta;
            this.BtnDel5.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnDel5.Image = ((System.Drawing.Image)(resources.GetObject("BtnDel5.Image")));
            this.BtnDel5.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnDel5.Location = new System.Drawing.Point(157, 65);
            this.BtnDel5.Name = "BtnDel5";
            this.BtnDel5.Size = new System.Drawing.Size(90, 24);
            this.BtnDel5.TabIndex = 683;
            this.BtnDel5.Text = "حذف محاسبه";
            this.BtnDel5.Click += new System.EventHandler(this.BtnDel5_Click);
            // 
            // BtnMohasebe5
            // 
            this.BtnMohasebe5.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnMohasebe5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnMohasebe5.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta;
            this.BtnMohasebe5.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnMohasebe5.Image = ((System.Drawing.Image)(resources.GetObject("BtnMohasebe5.Image")));
            this.BtnMohasebe5.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnMohasebe5.Location = new System.Drawing.Point(64, 65);
            this.BtnMohasebe5.Name = "BtnMohasebe5";
            this.BtnMohasebe5.Size = new System.Drawing.Size(90, 24);
            this.BtnMohasebe5.TabIndex = 8;
            this.BtnMohasebe5.Text = "محاسبه";
            this.BtnMohasebe5.Click += new System.EventHandler(this.BtnMohasebe5_Click);
            // 
            // labelX127
            // 
            this.labelX127.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX127.AutoSize = true;
            this.labelX127.BackColor = System.Drawing.Color.Transparent;
            this.labelX127.Location = new System.Drawing.Point(699, 39);
            this.labelX127.Name = "labelX127";
            this.labelX127.Size = new System.Drawing.Size(39, 15);
            this.labelX127.TabIndex = 433;
            this.labelX127.Text = "متر مربع";
            // 
            // TMT5
            // 
            this.TMT5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMT5.BackColor = System.Drawing.Color.White;
            this.TMT5.Border.Class = "TextBoxBorder";
            this.TMT5.Enabled = false;
            this.TMT5.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMT5.Location = new System.Drawing.Point(354, 121);
            this.TMT5.MaxLength = 15;
            this.TMT5.Name = "TMT5";
            this.TMT5.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TMT5.Size = new System.Drawing.Size(105, 20);
            this.TMT5.TabIndex = 14;
            this.TMT5.TypeAll = fensaro.TypeAll.decimalDigit;
            this.TMT5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMT5.WatermarkText = "مبلغ";
            // 
            // TAvarezKarshenasi5
            // 
            this.TAvarezKarshenasi5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TAvarezKarshenasi5.BackColor = System.Drawing.Color.White;
            this.TAvarezKarshenasi5.Border.Class = "TextBoxBorder";
            this.TAvarezKarshenasi5.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TAvarezKarshenasi5.Location = new System.Drawing.Point(64, 94);
            this.TAvarezKarshenasi5.MaxLength = 15;
            this.TAvarezKarshenasi5.Name = "TAvarezKarshenasi5";
            this.TAvarezKarshenasi5.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TAvarezKarshenasi5.Size = new System.Drawing.Size(184, 20);
            this.TAvarezKarshenasi5.TabIndex = 10;
            this.TAvarezKarshenasi5.TypeAll = fensaro.TypeAll.decimalDigit;
            this.TAvarezKarshenasi5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TAvarezKarshenasi5.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TAvarezKarshenasi5_KeyUp);
            // 
            // labelX126
            // 
            this.labelX126.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX126.AutoSize = true;
            this.labelX126.BackColor = System.Drawing.Color.Transparent;
            this.labelX126.Location = new System.Drawing.Point(249, 94);
            this.labelX126.Name = "labelX126";
            this.labelX126.Size = new System.Drawing.Size(106, 15);
            this.labelX126.TabIndex = 430;
            this.labelX126.Text = "عوارض حق کارشناسی";
            // 
            // MohatPay5
            // 
            this.MohatPay5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MohatPay5.BackColor = System.Drawing.Color.LemonChiffon;
            this.MohatPay5.Border.Class = "TextBoxBorder";
            this.MohatPay5.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.MohatPay5.Location = new System.Drawing.Point(64, 38);
            this.MohatPay5.MaxLength = 10;
            this.MohatPay5.Name = "MohatPay5";
            this.MohatPay5.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.MohatPay5.Size = new System.Drawing.Size(72, 20);
            this.MohatPay5.TabIndex = 6;
            this.MohatPay5.TypeAll = fensaro.TypeAll.NORMAL;
            this.MohatPay5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX116
            // 
            this.labelX116.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX116.AutoSize = true;
            this.labelX116.BackColor = System.Drawing.Color.Transparent;
            this.labelX116.Location = new System.Drawing.Point(362, 13);
            this.labelX116.Name = "labelX116";
            this.labelX116.Size = new System.Drawing.Size(33, 15);
            this.labelX116.TabIndex = 426;
            this.labelX116.Text = "شخص";
            // 
            // TNameShakhash5
            // 
            this.TNameShakhash5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameShakhash5.BackColor = System.Drawing.Color.LemonChiffon;
            this.TNameShakhash5.Border.Class = "TextBoxBorder";
            this.TNameShakhash5.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TNameShakhash5.Location = new System.Drawing.Point(64, 12);
            this.TNameShakhash5.MaxLength = 150;
            this.TNameShakhash5.Name = "TNameShakhash5";
            this.TNameShakhash5.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TNameShakhash5.ReadOnly = true;
            this.TNameShakhash5.Size = new System.Drawing.Size(219, 20);
            this.TNameShakhash5.TabIndex = 2;
            this.TNameShakhash5.TypeAll = fensaro.TypeAll.NORMAL;
            this.TNameShakhash5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNameShakhash5.WatermarkText = "انتخاب با F1";
            // 
            // TZirBana
            // 
            this.TZirBana.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TZirBana.BackColor = System.Drawing.Color.LemonChiffon;
            this.TZirBana.Border.Class = "TextBoxBorder";
            this.TZirBana.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TZirBana.Location = new System.Drawing.Point(742, 38);
            this.TZirBana.MaxLength = 9;
            this.TZirBana.Name = "TZirBana";
            this.TZirBana.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TZirBana.Size = new System.Drawing.Size(105, 20);
            this.TZirBana.TabIndex = 3;
            this.TZirBana.TypeAll = fensaro.TypeAll.NORMAL;
            this.TZirBana.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TZirBana.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TZirBana_KeyPress);
            // 
            // labelX117
            // 
            this.labelX117.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX117.AutoSize = true;
            this.labelX117.BackColor = System.Drawing.Color.Transparent;
            this.labelX117.Location = new System.Drawing.Point(928, 39);
            this.labelX117.Name = "labelX117";
            this.labelX117.Size = new System.Drawing.Size(27, 15);
            this.labelX117.TabIndex = 423;
            this.labelX117.Text = "زیر بنا";
            // 
            // TDT5
            // 
            this.TDT5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDT5.BackColor = System.Drawing.Color.White;
            this.TDT5.Border.Class = "TextBoxBorder";
            this.TDT5.Enabled = false;
            this.TDT5.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDT5.Location = new System.Drawing.Point(458, 121);
            this.TDT5.MaxLength = 5;
            this.TDT5.Name = "TDT5";
            this.TDT5.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TDT5.Size = new System.Drawing.Size(42, 20);
            this.TDT5.TabIndex = 13;
            this.TDT5.TypeAll = fensaro.TypeAll.NORMAL;
            this.TDT5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDT5.WatermarkText = "درصد";
            // 
            // labelX118
            // 
            this.labelX118.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX118.AutoSize = true;
            this.labelX118.BackColor = System.Drawing.Color.Transparent;
            this.labelX118.Location = new System.Drawing.Point(254, 120);
            this.labelX118.Name = "labelX118";
            this.labelX118.Size = new System.Drawing.Size(84, 15);
            this.labelX118.TabIndex = 421;
            this.labelX118.Text = "مبلغ پس از تخفیف";
            // 
            // TMabkol5
            // 
            this.TMabkol5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabkol5.BackColor = System.Drawing.Color.White;
            this.TMabkol5.Border.Class = "TextBoxBorder";
            this.TMabkol5.Enabled = false;
            this.TMabkol5.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabkol5.Location = new System.Drawing.Point(64, 120);
            this.TMabkol5.MaxLength = 15;
            this.TMabkol5.Name = "TMabkol5";
            this.TMabkol5.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TMabkol5.Size = new System.Drawing.Size(184, 20);
            this.TMabkol5.TabIndex = 15;
            this.TMabkol5.TypeAll = fensaro.TypeAll.decimalDigit;
            this.TMabkol5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX119
            // 
            this.labelX119.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX119.AutoSize = true;
            this.labelX119.BackColor = System.Drawing.Color.Transparent;
            this.labelX119.Location = new System.Drawing.Point(506, 124);
            this.labelX119.Name = "labelX119";
            this.labelX119.Size = new System.Drawing.Size(32, 15);
            this.labelX119.TabIndex = 419;
            this.labelX119.Text = "تخفیف";
            // 
            // ChSaken5
            // 
            this.ChSaken5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken5.AutoSize = true;
            this.ChSaken5.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken5.Location = new System.Drawing.Point(756, 65);
            this.ChSaken5.Name = "ChSaken5";
            this.ChSaken5.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChSaken5.Size = new System.Drawing.Size(97, 17);
            this.ChSaken5.TabIndex = 7;
            this.ChSaken5.Text = "محاسبه دستی";
            this.ChSaken5.UseVisualStyleBackColor = false;
            // 
            // labelX120
            // 
            this.labelX120.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX120.AutoSize = true;
            this.labelX120.BackColor = System.Drawing.Color.Transparent;
            this.labelX120.Location = new System.Drawing.Point(877, 121);
            this.labelX120.Name = "labelX120";
            this.labelX120.Size = new System.Drawing.Size(78, 15);
            this.labelX120.TabIndex = 417;
            this.labelX120.Text = "جمع مبلغ عوارض";
            // 
            // TMabAvarez5
            // 
            this.TMabAvarez5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabAvarez5.BackColor = System.Drawing.Color.White;
            this.TMabAvarez5.Border.Class = "TextBoxBorder";
            this.TMabAvarez5.Enabled = false;
            this.TMabAvarez5.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabAvarez5.Location = new System.Drawing.Point(742, 120);
            this.TMabAvarez5.MaxLength = 15;
            this.TMabAvarez5.Name = "TMabAvarez5";
            this.TMabAvarez5.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TMabAvarez5.Size = new System.Drawing.Size(105, 20);
            this.TMabAvarez5.TabIndex = 11;
            this.TMabAvarez5.TypeAll = fensaro.TypeAll.decimalDigit;
            this.TMabAvarez5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TSumAvarez5
            // 
            this.TSumAvarez5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSumAvarez5.BackColor = System.Drawing.Color.White;
            this.TSumAvarez5.Border.Class = "TextBoxBorder";
            this.TSumAvarez5.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSumAvarez5.Location = new System.Drawing.Point(742, 94);
            this.TSumAvarez5.MaxLength = 15;
            this.TSumAvarez5.Name = "TSumAvarez5";
            this.TSumAvarez5.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TSumAvarez5.Size = new System.Drawing.Size(105, 20);
            this.TSumAvarez5.TabIndex = 9;
            this.TSumAvarez5.TypeAll = fensaro.TypeAll.decimalDigit;
            this.TSumAvarez5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSumAvarez5.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TAvarezKarshenasi5_KeyUp);
            // 
            // labelX121
            // 
            this.labelX121.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX121.AutoSize = true;
            this.labelX121.BackColor = System.Drawing.Color.Transparent;
            this.labelX121.Location = new System.Drawing.Point(900, 94);
            this.labelX121.Name = "labelX121";
            this.labelX121.Size = new System.Drawing.Size(55, 15);
            this.labelX121.TabIndex = 414;
            this.labelX121.Text = "مبلغ عوارض";
            // 
            // labelX122
            // 
            this.labelX122.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX122.AutoSize = true;
            this.labelX122.BackColor = System.Drawing.Color.Transparent;
            this.labelX122.Location = new System.Drawing.Point(931, 147);
            this.labelX122.Name = "labelX122";
            this.labelX122.Size = new System.Drawing.Size(24, 15);
            this.labelX122.TabIndex = 413;
            this.labelX122.Text = "شرح";
            // 
            // TSharh5
            // 
            this.TSharh5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh5.BackColor = System.Drawing.Color.White;
            this.TSharh5.Border.Class = "TextBoxBorder";
            this.TSharh5.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharh5.Location = new System.Drawing.Point(64, 146);
            this.TSharh5.MaxLength = 150;
            this.TSharh5.Name = "TSharh5";
            this.TSharh5.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TSharh5.Size = new System.Drawing.Size(783, 20);
            this.TSharh5.TabIndex = 16;
            this.TSharh5.TypeAll = fensaro.TypeAll.NORMAL;
            this.TSharh5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX123
            // 
            this.labelX123.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX123.AutoSize = true;
            this.labelX123.BackColor = System.Drawing.Color.Transparent;
            this.labelX123.Location = new System.Drawing.Point(142, 39);
            this.labelX123.Name = "labelX123";
            this.labelX123.Size = new System.Drawing.Size(50, 15);
            this.labelX123.TabIndex = 411;
            this.labelX123.Text = "تاریخ اعتبار";
            // 
            // labelX124
            // 
            this.labelX124.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX124.AutoSize = true;
            this.labelX124.BackColor = System.Drawing.Color.Transparent;
            this.labelX124.Location = new System.Drawing.Point(333, 39);
            this.labelX124.Name = "labelX124";
            this.labelX124.Size = new System.Drawing.Size(62, 15);
            this.labelX124.TabIndex = 410;
            this.labelX124.Text = "تاریخ محاسبه";
            // 
            // TDate5
            // 
            this.TDate5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate5.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDate5.Border.Class = "TextBoxBorder";
            this.TDate5.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDate5.Location = new System.Drawing.Point(211, 38);
            this.TDate5.MaxLength = 10;
            this.TDate5.Name = "TDate5";
            this.TDate5.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TDate5.Size = new System.Drawing.Size(72, 20);
            this.TDate5.TabIndex = 5;
            this.TDate5.TypeAll = fensaro.TypeAll.NORMAL;
            this.TDate5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX125
            // 
            this.labelX125.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX125.AutoSize = true;
            this.labelX125.BackColor = System.Drawing.Color.Transparent;
            this.labelX125.Location = new System.Drawing.Point(853, 13);
            this.labelX125.Name = "labelX125";
            this.labelX125.Size = new System.Drawing.Size(102, 15);
            this.labelX125.TabIndex = 408;
            this.labelX125.Text = "شماره پلاک ثبتی ملک";
            // 
            // TShSabti5
            // 
            this.TShSabti5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TShSabti5.BackColor = System.Drawing.Color.LemonChiffon;
            this.TShSabti5.Border.Class = "TextBoxBorder";
            this.TShSabti5.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TShSabti5.Location = new System.Drawing.Point(455, 12);
            this.TShSabti5.MaxLength = 150;
            this.TShSabti5.Name = "TShSabti5";
            this.TShSabti5.NoeEjbariAll = fensaro.NoeEjbariAll.normal;
            this.TShSabti5.ReadOnly = true;
            this.TShSabti5.Size = new System.Drawing.Size(392, 20);
            this.TShSabti5.TabIndex = 1;
            this.TShSabti5.TypeAll = fensaro.TypeAll.NORMAL;
            this.TShSabti5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TShSabti5.WatermarkText = "انتخاب با F1";
            // 
            // TId5
            // 
            this.TId5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId5.BackColor = System.Drawing.Color.White;
            this.TId5.Border.Class = "TextBoxBorder";
            this.TId5.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TId5.Location = new System.Drawing.Point(11, 39);
            this.TId5.MaxLength = 9;
            this.TId5.Name = "TId5";
            this.TId5.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TId5.ShortcutsEnabled = false;
            this.TId5.Size = new System.Drawing.Size(30, 20);
            this.TId5.TabIndex = 0;
            this.TId5.TypeAll = fensaro.TypeAll.Int;
            this.TId5.Visible = false;
            this.TId5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId5.TextChanged += new System.EventHandler(this.TId5_TextChanged);
            // 
            // tabItem10
            // 
            this.tabItem10.AttachedControl = this.tabControlPanel10;
            this.tabItem10.Name = "tabItem10";
            this.tabItem10.Text = "مشخصات ";
            // 
            // Dg5
            // 
            this.Dg5.AlternatingColors = true;
            this.Dg5.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.Dg5.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg5_DesignTimeLayout.LayoutString = resources.GetString("Dg5_DesignTimeLayout.LayoutString");
            this.Dg5.DesignTimeLayout = Dg5_DesignTimeLayout;
            this.Dg5.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg5.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg5.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg5.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg5.GroupByBoxVisible = false;
            this.Dg5.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg5.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg5.Location = new System.Drawing.Point(1, 0);
            this.Dg5.Name = "Dg5";
            this.Dg5.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg5.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg5.ScrollBarWidth = 17;
            this.Dg5.Size = new System.Drawing.Size(1018, 388);
            this.Dg5.TabIndex = 192;
            this.Dg5.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // tabItem9
            // 
            this.tabItem9.AttachedControl = this.tabControlPanel9;
            this.tabItem9.Name = "tabItem9";
            this.tabItem9.Text = "عوارض صدور پروانه ساختمانی المثنی";
            // 
            // tabControlPanel11
            // 
            this.tabControlPanel11.Controls.Add(this.tabControl7);
            this.tabControlPanel11.Controls.Add(this.Dg6);
            this.tabControlPanel11.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel11.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel11.Name = "tabControlPanel11";
            this.tabControlPanel11.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel11.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel11.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel11.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel11.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel11.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel11.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel11.Style.GradientAngle = 90;
            this.tabControlPanel11.TabIndex = 6;
            this.tabControlPanel11.TabItem = this.tabItem11;
            // 
            // tabControl7
            // 
            this.tabControl7.BackColor = System.Drawing.Color.Transparent;
        }
    }
}
