/*
 * Sets the position, styling, list items and event handlers of the form's controls, and nests them
 * into tab panels.
 */
namespace Bravara
{
    partial class Frm_AR_MohasebeFardi
    {
        /// <summary>
        /// Both grids take their column layouts from the form's resource strings.
        /// </summary>
        private void InitializeComponentPart12()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_MohasebeFardi));
            Janus.Windows.GridEX.GridEXLayout Dg15_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout Dg13_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            // 
            // TNameShakhash15
            // 
            this.TNameShakhash15.Size = new System.Drawing.Size(313, 20);
            this.TNameShakhash15.TabIndex = 1;
            this.TNameShakhash15.TypeAll = fensaro.TypeAll.Standard;
            this.TNameShakhash15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNameShakhash15.WatermarkText = "انتخاب با F1";
            // 
            // ChSaken15
            // 
            this.ChSaken15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken15.AutoSize = true;
            this.ChSaken15.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken15.Location = new System.Drawing.Point(769, 66);
            this.ChSaken15.Name = "ChSaken15";
            this.ChSaken15.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChSaken15.Size = new System.Drawing.Size(97, 17);
            this.ChSaken15.TabIndex = 6;
            this.ChSaken15.Text = "محاسبه دستی";
            this.ChSaken15.UseVisualStyleBackColor = false;
            // 
            // TDate15
            // 
            this.TDate15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate15.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TDate15.Border.Class = "TextBoxBorder";
            this.TDate15.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDate15.Location = new System.Drawing.Point(310, 14);
            this.TDate15.MaxLength = 10;
            this.TDate15.Name = "TDate15";
            this.TDate15.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TDate15.Size = new System.Drawing.Size(124, 20);
            this.TDate15.TabIndex = 2;
            this.TDate15.TypeAll = fensaro.TypeAll.Date;
            this.TDate15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TId15
            // 
            this.TId15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId15.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TId15.Border.Class = "TextBoxBorder";
            this.TId15.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId15.Location = new System.Drawing.Point(11, 39);
            this.TId15.MaxLength = 9;
            this.TId15.Name = "TId15";
            this.TId15.NoeEjbariAll = fensaro.NoeEjbariAll.NotEjbari;
            this.TId15.ShortcutsEnabled = false;
            this.TId15.Size = new System.Drawing.Size(30, 20);
            this.TId15.TabIndex = 0;
            this.TId15.TypeAll = fensaro.TypeAll.number;
            this.TId15.Visible = false;
            this.TId15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId15.TextChanged += new System.EventHandler(this.TId15_TextChanged);
            // 
            // tabItem33
            // 
            this.tabItem33.AttachedControl = this.tabControlPanel33;
            this.tabItem33.Name = "tabItem33";
            this.tabItem33.Text = "مشخصات ";
            // 
            // Dg15
            // 
            this.Dg15.AlternatingColors = true;
            this.Dg15.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right));
            this.Dg15.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg15_DesignTimeLayout.LayoutString = resources.GetString("Dg15_DesignTimeLayout.LayoutString");
            this.Dg15.DesignTimeLayout = Dg15_DesignTimeLayout;
            this.Dg15.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg15.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenTextChanges;
            this.Dg15.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg15.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg15.GroupByBoxVisible = false;
            this.Dg15.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg15.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg15.Location = new System.Drawing.Point(1, 0);
            this.Dg15.Name = "Dg15";
            this.Dg15.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg15.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg15.ScrollBarWidth = 17;
            this.Dg15.Size = new System.Drawing.Size(1018, 388);
            this.Dg15.TabIndex = 208;
            this.Dg15.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // tabItem31
            // 
            this.tabItem31.AttachedControl = this.tabControlPanel31;
            this.tabItem31.Name = "tabItem31";
            this.tabItem31.Text = "کرایه ماشین آلات";
            // 
            // tabControlPanel27
            // 
            this.tabControlPanel27.Controls.Add(this.tabControl15);
            this.tabControlPanel27.Controls.Add(this.Dg13);
            this.tabControlPanel27.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel27.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel27.Name = "tabControlPanel27";
            this.tabControlPanel27.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel27.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel27.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel27.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel27.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel27.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel27.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel27.Style.GradientAngle = 90;
            this.tabControlPanel27.TabIndex = 14;
            this.tabControlPanel27.TabItem = this.tabItem27;
            // 
            // tabControl15
            // 
            this.tabControl15.BackColor = System.Drawing.Color.Transparent;
            // 
            // 
            // 
            // 
            // 
            // 
            this.tabControl15.CanReorderTabs = true;
            this.tabControl15.Controls.Add(this.tabControlPanel28);
            this.tabControl15.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl15.Location = new System.Drawing.Point(1, 382);
            this.tabControl15.Name = "tabControl15";
            this.tabControl15.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl15.SelectedTabIndex = 0;
            this.tabControl15.Size = new System.Drawing.Size(1018, 216);
            this.tabControl15.TabIndex = 205;
            this.tabControl15.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.SingleLine;
            this.tabControl15.Tabs.Add(this.tabItem28);
            this.tabControl15.TabsVisible = false;
            this.tabControl15.Text = "مشخصات مکان خصوصی";
            // 
            // tabControlPanel28
            // 
            this.tabControlPanel28.Controls.Add(this.labelX332);
            this.tabControlPanel28.Controls.Add(this.labelX331);
            this.tabControlPanel28.Controls.Add(this.comboTakhfif13);
            this.tabControlPanel28.Controls.Add(this.labelX257);
            this.tabControlPanel28.Controls.Add(this.Co2_13);
            this.tabControlPanel28.Controls.Add(this.labelX192);
            this.tabControlPanel28.Controls.Add(this.labelX229);
            this.tabControlPanel28.Controls.Add(this.TShSabti13);
            this.tabControlPanel28.Controls.Add(this.TNS);
            this.tabControlPanel28.Controls.Add(this.labelX228);
            this.tabControlPanel28.Controls.Add(this.labelX227);
            this.tabControlPanel28.Controls.Add(this.Co1_13);
            this.tabControlPanel28.Controls.Add(this.TMasAyan);
            this.tabControlPanel28.Controls.Add(this.labelX210);
            this.tabControlPanel28.Controls.Add(this.TMArse);
            this.tabControlPanel28.Controls.Add(this.labelX214);
            this.tabControlPanel28.Controls.Add(this.labelX220);
            this.tabControlPanel28.Controls.Add(this.labelX221);
            this.tabControlPanel28.Controls.Add(this.TMT13);
            this.tabControlPanel28.Controls.Add(this.TDT13);
            this.tabControlPanel28.Controls.Add(this.labelX222);
            this.tabControlPanel28.Controls.Add(this.TMabkol13);
            this.tabControlPanel28.Controls.Add(this.labelX223);
            this.tabControlPanel28.Controls.Add(this.TMabAvarez13);
            this.tabControlPanel28.Controls.Add(this.labelX224);
            this.tabControlPanel28.Controls.Add(this.labelX225);
            this.tabControlPanel28.Controls.Add(this.TSharh13);
            this.tabControlPanel28.Controls.Add(this.labelX226);
            this.tabControlPanel28.Controls.Add(this.MohatPay13);
            this.tabControlPanel28.Controls.Add(this.TNameShakhash13);
            this.tabControlPanel28.Controls.Add(this.ChSaken13);
            this.tabControlPanel28.Controls.Add(this.TDate13);
            this.tabControlPanel28.Controls.Add(this.TId13);
            this.tabControlPanel28.Controls.Add(this.BtnDel13);
            this.tabControlPanel28.Controls.Add(this.BtnMohasebe13);
            this.tabControlPanel28.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel28.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel28.Name = "tabControlPanel28";
            this.tabControlPanel28.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel28.Size = new System.Drawing.Size(1018, 190);
            this.tabControlPanel28.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel28.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel28.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel28.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel28.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel28.Style.GradientAngle = 90;
            this.tabControlPanel28.TabIndex = 1;
            this.tabControlPanel28.TabItem = this.tabItem28;
            // 
            // labelX332
            // 
            this.labelX332.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX332.AutoSize = true;
            this.labelX332.BackColor = System.Drawing.Color.Transparent;
            this.labelX332.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.labelX332.ForeColor = System.Drawing.Color.Red;
            this.labelX332.Location = new System.Drawing.Point(425, 60);
            this.labelX332.Name = "labelX332";
            this.labelX332.Size = new System.Drawing.Size(10, 19);
            this.labelX332.TabIndex = 10000142;
            this.labelX332.Text = "*";
            // 
            // labelX331
            // 
            this.labelX331.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX331.AutoSize = true;
            this.labelX331.BackColor = System.Drawing.Color.Transparent;
            this.labelX331.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.labelX331.ForeColor = System.Drawing.Color.Red;
            this.labelX331.Location = new System.Drawing.Point(887, 33);
            this.labelX331.Name = "labelX331";
            this.labelX331.Size = new System.Drawing.Size(10, 19);
            this.labelX331.TabIndex = 10000141;
            this.labelX331.Text = "*";
            // 
            // comboTakhfif13
            // 
            this.comboTakhfif13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboTakhfif13.DisplayMember = "Text";
            this.comboTakhfif13.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboTakhfif13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboTakhfif13.FormattingEnabled = true;
            this.comboTakhfif13.ItemHeight = 14;
            this.comboTakhfif13.Items.AddRange(new object[] {
            this.comboItem194,
            this.comboItem195,
            this.comboItem196,
            this.comboItem197});
            this.comboTakhfif13.Location = new System.Drawing.Point(543, 134);
            this.comboTakhfif13.Name = "comboTakhfif13";
            this.comboTakhfif13.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboTakhfif13.Size = new System.Drawing.Size(125, 20);
            this.comboTakhfif13.TabIndex = 10;
            this.comboTakhfif13.SelectedIndexChanged += new System.EventHandler(this.comboTakhfif13_SelectedIndexChanged);
            // 
            // comboItem194
            // 
            this.comboItem194.Text = "افراد بهزیستی";
            this.comboItem194.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem194.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem195
            // 
            this.comboItem195.Text = "کمیته امداد";
            this.comboItem195.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem195.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem196
            // 
            this.comboItem196.Text = "مجوز شورا";
            this.comboItem196.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem196.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem197
            // 
            this.comboItem197.Text = "ندارد";
            this.comboItem197.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem197.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX257
            // 
            this.labelX257.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX257.AutoSize = true;
            this.labelX257.BackColor = System.Drawing.Color.Transparent;
            this.labelX257.Location = new System.Drawing.Point(669, 136);
            this.labelX257.Name = "labelX257";
            this.labelX257.Size = new System.Drawing.Size(63, 15);
            this.labelX257.TabIndex = 10000140;
            this.labelX257.Text = "شرایط تخفیف";
            // 
            // Co2_13
            // 
            this.Co2_13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Co2_13.DisplayMember = "Text";
            this.Co2_13.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.Co2_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.Co2_13.FormattingEnabled = true;
            this.Co2_13.ItemHeight = 14;
            this.Co2_13.Items.AddRange(new object[] {
            this.comboItem118,
            this.comboItem119,
            this.comboItem120,
            this.comboItem121,
            this.comboItem122,
            this.comboItem123,
            this.comboItem124,
            this.comboItem125});
            this.Co2_13.Location = new System.Drawing.Point(67, 58);
            this.Co2_13.Name = "Co2_13";
            this.Co2_13.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Co2_13.Size = new System.Drawing.Size(358, 20);
            this.Co2_13.TabIndex = 682;
            this.Co2_13.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co2_13_KeyDown);
            // 
            // comboItem118
            // 
            this.comboItem118.Text = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
            this.comboItem118.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem118.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem119
            // 
            this.comboItem119.Text = "مجتمع مسکونی (چند واحدی)";
            this.comboItem119.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem119.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem120
            // 
            this.comboItem120.Text = "تجاری، مجتمع تجاری متمرکز";
            this.comboItem120.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem120.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem121
            // 
            this.comboItem121.Text = "اداری";
            this.comboItem121.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem121.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem122
            // 
            this.comboItem122.Text = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
            this.comboItem122.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem122.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem123
            // 
            this.comboItem123.Text = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
            this.comboItem123.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem123.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem124
            // 
            this.comboItem124.Text = "کاربری صنعتی، صنعتی-تأسیساتی";
            this.comboItem124.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem124.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem125
            // 
            this.comboItem125.Text = "اصطبل، محل نگهداری دام، انبار، سایبان";
            this.comboItem125.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem125.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX192
            // 
            this.labelX192.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX192.AutoSize = true;
            this.labelX192.BackColor = System.Drawing.Color.Transparent;
            this.labelX192.Location = new System.Drawing.Point(433, 58);
            this.labelX192.Name = "labelX192";
            this.labelX192.Size = new System.Drawing.Size(60, 15);
            this.labelX192.TabIndex = 683;
            this.labelX192.Text = "کاربری عرصه";
            // 
            // labelX229
            // 
            this.labelX229.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX229.AutoSize = true;
            this.labelX229.BackColor = System.Drawing.Color.Transparent;
            this.labelX229.Location = new System.Drawing.Point(853, 7);
            this.labelX229.Name = "labelX229";
            this.labelX229.Size = new System.Drawing.Size(102, 15);
            this.labelX229.TabIndex = 628;
            this.labelX229.Text = "شماره پلاک ثبتی ملک";
            // 
            // TShSabti13
            // 
            this.TShSabti13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TShSabti13.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TShSabti13.Border.Class = "TextBoxBorder";
            this.TShSabti13.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TShSabti13.Location = new System.Drawing.Point(525, 6);
            this.TShSabti13.MaxLength = 150;
            this.TShSabti13.Name = "TShSabti13";
            this.TShSabti13.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TShSabti13.ReadOnly = true;
            this.TShSabti13.Size = new System.Drawing.Size(322, 20);
            this.TShSabti13.TabIndex = 1;
            this.TShSabti13.TypeAll = fensaro.TypeAll.Standard;
            this.TShSabti13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TShSabti13.WatermarkText = "انتخاب با F1";
            // 
            // TNS
            // 
            this.TNS.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNS.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TNS.Border.Class = "TextBoxBorder";
            this.TNS.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TNS.Location = new System.Drawing.Point(525, 58);
            this.TNS.MaxLength = 150;
            this.TNS.Name = "TNS";
            this.TNS.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TNS.ReadOnly = true;
            this.TNS.Size = new System.Drawing.Size(322, 20);
            this.TNS.TabIndex = 4;
            this.TNS.TypeAll = fensaro.TypeAll.Standard;
            this.TNS.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNS.WatermarkText = "انتخاب با F1";
            this.TNS.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TNS_KeyDown);
            // 
            // labelX228
            // 
            this.labelX228.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX228.AutoSize = true;
            this.labelX228.BackColor = System.Drawing.Color.Transparent;
            this.labelX228.Location = new System.Drawing.Point(894, 59);
            this.labelX228.Name = "labelX228";
            this.labelX228.Size = new System.Drawing.Size(61, 15);
            this.labelX228.TabIndex = 625;
            this.labelX228.Text = "نوع ساختمان";
            // 
            // labelX227
            // 
            this.labelX227.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX227.AutoSize = true;
            this.labelX227.BackColor = System.Drawing.Color.Transparent;
            this.labelX227.Location = new System.Drawing.Point(897, 32);
            this.labelX227.Name = "labelX227";
            this.labelX227.Size = new System.Drawing.Size(58, 15);
            this.labelX227.TabIndex = 624;
            this.labelX227.Text = "کاربری اعیان";
            // 
            // Co1_13
            // 
            this.Co1_13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Co1_13.DisplayMember = "Text";
            this.Co1_13.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.Co1_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.Co1_13.FormattingEnabled = true;
            this.Co1_13.ItemHeight = 14;
            this.Co1_13.Items.AddRange(new object[] {
            this.comboItem106,
            this.comboItem107,
            this.comboItem108,
            this.comboItem109});
            this.Co1_13.Location = new System.Drawing.Point(67, 32);
            this.Co1_13.Name = "Co1_13";
            this.Co1_13.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Co1_13.Size = new System.Drawing.Size(780, 20);
            this.Co1_13.TabIndex = 3;
            this.Co1_13.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co1_13_KeyDown);
            // 
            // comboItem106
            // 
            this.comboItem106.Text = "تجاری";
            this.comboItem106.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem106.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem107
            // 
            this.comboItem107.Text = "مسکونی و اداری";
            this.comboItem107.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem107.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem108
            // 
            this.comboItem108.Text = "صنعتی - کارگاهی- خدماتی- آموزشی- بهداشتی- درمانی- تفریحی- ورزشی- فرهنگی- هتلد" +
                "اری- گردشگری- حمل ونقل – انبار- پارکینگ عمومی ( توقفگاه ) و...";
            this.comboItem108.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem108.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem109
            // 
            this.comboItem109.Text = "کشاورزی ( دامداری ، دامپروری ، پرورش طیور و آبزیان ، پرورش گل وگیاه و....";
            this.comboItem109.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem109.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // TMasAyan
            // 
            this.TMasAyan.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMasAyan.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TMasAyan.Border.Class = "TextBoxBorder";
            this.TMasAyan.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMasAyan.Location = new System.Drawing.Point(525, 83);
            this.TMasAyan.MaxLength = 9;
            this.TMasAyan.Name = "TMasAyan";
            this.TMasAyan.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TMasAyan.Size = new System.Drawing.Size(105, 20);
            this.TMasAyan.TabIndex = 8;
            this.TMasAyan.TypeAll = fensaro.TypeAll.Standard;
            this.TMasAyan.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMasAyan.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMasAyan_KeyPress);
            // 
            // labelX210
            // 
            this.labelX210.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX210.AutoSize = true;
            this.labelX210.BackColor = System.Drawing.Color.Transparent;
            this.labelX210.Location = new System.Drawing.Point(647, 85);
            this.labelX210.Name = "labelX210";
            this.labelX210.Size = new System.Drawing.Size(72, 15);
            this.labelX210.TabIndex = 621;
            this.labelX210.Text = "مساحت اعیانی";
            // 
            // TMArse
            // 
            this.TMArse.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMArse.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TMArse.Border.Class = "TextBoxBorder";
            this.TMArse.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMArse.Location = new System.Drawing.Point(742, 83);
            this.TMArse.MaxLength = 9;
            this.TMArse.Name = "TMArse";
            this.TMArse.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TMArse.Size = new System.Drawing.Size(105, 20);
            this.TMArse.TabIndex = 7;
            this.TMArse.TypeAll = fensaro.TypeAll.Standard;
            this.TMArse.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMArse.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMArse_KeyPress);
            // 
            // labelX214
            // 
            this.labelX214.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX214.AutoSize = true;
            this.labelX214.BackColor = System.Drawing.Color.Transparent;
            this.labelX214.Location = new System.Drawing.Point(887, 85);
            this.labelX214.Name = "labelX214";
            this.labelX214.Size = new System.Drawing.Size(68, 15);
            this.labelX214.TabIndex = 619;
            this.labelX214.Text = "مساحت عرصه";
            // 
            // labelX220
            // 
            this.labelX220.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX220.AutoSize = true;
            this.labelX220.BackColor = System.Drawing.Color.Transparent;
            this.labelX220.Location = new System.Drawing.Point(431, 86);
            this.labelX220.Name = "labelX220";
            this.labelX220.Size = new System.Drawing.Size(62, 15);
            this.labelX220.TabIndex = 602;
            this.labelX220.Text = "تاریخ محاسبه";
            // 
            // labelX221
            // 
            this.labelX221.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX221.AutoSize = true;
            this.labelX221.BackColor = System.Drawing.Color.Transparent;
            this.labelX221.Location = new System.Drawing.Point(435, 7);
            this.labelX221.Name = "labelX221";
            this.labelX221.Size = new System.Drawing.Size(33, 15);
            this.labelX221.TabIndex = 605;
            this.labelX221.Text = "شخص";
            // 
            // TMT13
            // 
            this.TMT13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMT13.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TMT13.Border.Class = "TextBoxBorder";
            this.TMT13.Enabled = false;
            this.TMT13.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMT13.Location = new System.Drawing.Point(353, 135);
            this.TMT13.MaxLength = 15;
            this.TMT13.Name = "TMT13";
            this.TMT13.NoeEjbariAll = fensaro.NoeEjbariAll.NotEjbari;
            this.TMT13.Size = new System.Drawing.Size(105, 20);
            this.TMT13.TabIndex = 12;
            this.TMT13.TypeAll = fensaro.TypeAll.Price;
            this.TMT13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMT13.WatermarkText = "مبلغ";
            // 
            // TDT13
            // 
            this.TDT13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDT13.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TDT13.Border.Class = "TextBoxBorder";
            this.TDT13.Enabled = false;
            this.TDT13.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDT13.Location = new System.Drawing.Point(457, 135);
            this.TDT13.MaxLength = 5;
            this.TDT13.Name = "TDT13";
            this.TDT13.NoeEjbariAll = fensaro.NoeEjbariAll.NotEjbari;
            this.TDT13.Size = new System.Drawing.Size(42, 20);
            this.TDT13.TabIndex = 11;
            this.TDT13.TypeAll = fensaro.TypeAll.Standard;
            this.TDT13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDT13.WatermarkText = "درصد";
            // 
            // labelX222
            // 
            this.labelX222.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX222.AutoSize = true;
            this.labelX222.BackColor = System.Drawing.Color.Transparent;
            this.labelX222.Location = new System.Drawing.Point(258, 137);
            this.labelX222.Name = "labelX222";
            this.labelX222.Size = new System.Drawing.Size(84, 15);
            this.labelX222.TabIndex = 616;
            this.labelX222.Text = "مبلغ پس از تخفیف";
            // 
            // TMabkol13
            // 
            this.TMabkol13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabkol13.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TMabkol13.Border.Class = "TextBoxBorder";
            this.TMabkol13.Enabled = false;
            this.TMabkol13.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabkol13.Location = new System.Drawing.Point(64, 136);
            this.TMabkol13.MaxLength = 15;
            this.TMabkol13.Name = "TMabkol13";
            this.TMabkol13.NoeEjbariAll = fensaro.NoeEjbariAll.NotEjbari;
            this.TMabkol13.Size = new System.Drawing.Size(185, 20);
            this.TMabkol13.TabIndex = 0;
            this.TMabkol13.TypeAll = fensaro.TypeAll.Price;
            this.TMabkol13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX223
            // 
            this.labelX223.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX223.AutoSize = true;
            this.labelX223.BackColor = System.Drawing.Color.Transparent;
            this.labelX223.Location = new System.Drawing.Point(505, 136);
            this.labelX223.Name = "labelX223";
            this.labelX223.Size = new System.Drawing.Size(32, 15);
            this.labelX223.TabIndex = 614;
            this.labelX223.Text = "تخفیف";
            // 
            // TMabAvarez13
            // 
            this.TMabAvarez13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabAvarez13.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TMabAvarez13.Border.Class = "TextBoxBorder";
            this.TMabAvarez13.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabAvarez13.Location = new System.Drawing.Point(742, 136);
            this.TMabAvarez13.MaxLength = 15;
            this.TMabAvarez13.Name = "TMabAvarez13";
            this.TMabAvarez13.NoeEjbariAll = fensaro.NoeEjbariAll.NotEjbari;
            this.TMabAvarez13.Size = new System.Drawing.Size(105, 20);
            this.TMabAvarez13.TabIndex = 9;
            this.TMabAvarez13.TypeAll = fensaro.TypeAll.Price;
            this.TMabAvarez13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMabAvarez13.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMabAvarez13_KeyUp);
            // 
            // labelX224
            // 
            this.labelX224.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX224.AutoSize = true;
            this.labelX224.BackColor = System.Drawing.Color.Transparent;
            this.labelX224.Location = new System.Drawing.Point(900, 136);
            this.labelX224.Name = "labelX224";
            this.labelX224.Size = new System.Drawing.Size(55, 15);
            this.labelX224.TabIndex = 612;
            this.labelX224.Text = "مبلغ عوارض";
            // 
            // labelX225
            // 
            this.labelX225.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX225.AutoSize = true;
            this.labelX225.BackColor = System.Drawing.Color.Transparent;
            this.labelX225.Location = new System.Drawing.Point(931, 164);
            this.labelX225.Name = "labelX225";
            this.labelX225.Size = new System.Drawing.Size(24, 15);
            this.labelX225.TabIndex = 611;
            this.labelX225.Text = "شرح";
            // 
            // TSharh13
            // 
            this.TSharh13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh13.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TSharh13.Border.Class = "TextBoxBorder";
            this.TSharh13.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharh13.Location = new System.Drawing.Point(64, 162);
            this.TSharh13.MaxLength = 150;
            this.TSharh13.Name = "TSharh13";
            this.TSharh13.NoeEjbariAll = fensaro.NoeEjbariAll.NotEjbari;
            this.TSharh13.Size = new System.Drawing.Size(783, 20);
            this.TSharh13.TabIndex = 13;
            this.TSharh13.TypeAll = fensaro.TypeAll.Standard;
            this.TSharh13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX226
            // 
            this.labelX226.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX226.AutoSize = true;
            this.labelX226.BackColor = System.Drawing.Color.Transparent;
            this.labelX226.Location = new System.Drawing.Point(186, 84);
            this.labelX226.Name = "labelX226";
            this.labelX226.Size = new System.Drawing.Size(50, 15);
            this.labelX226.TabIndex = 609;
            this.labelX226.Text = "تاریخ اعتبار";
            // 
            // MohatPay13
            // 
            this.MohatPay13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MohatPay13.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.MohatPay13.Border.Class = "TextBoxBorder";
            this.MohatPay13.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.MohatPay13.Location = new System.Drawing.Point(66, 83);
            this.MohatPay13.MaxLength = 10;
            this.MohatPay13.Name = "MohatPay13";
            this.MohatPay13.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.MohatPay13.Size = new System.Drawing.Size(114, 20);
            this.MohatPay13.TabIndex = 6;
            this.MohatPay13.TypeAll = fensaro.TypeAll.Date;
            this.MohatPay13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TNameShakhash13
            // 
            this.TNameShakhash13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameShakhash13.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TNameShakhash13.Border.Class = "TextBoxBorder";
            this.TNameShakhash13.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TNameShakhash13.Location = new System.Drawing.Point(67, 6);
            this.TNameShakhash13.MaxLength = 150;
            this.TNameShakhash13.Name = "TNameShakhash13";
            this.TNameShakhash13.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TNameShakhash13.ReadOnly = true;
            this.TNameShakhash13.Size = new System.Drawing.Size(312, 20);
            this.TNameShakhash13.TabIndex = 2;
            this.TNameShakhash13.TypeAll = fensaro.TypeAll.Standard;
            this.TNameShakhash13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNameShakhash13.WatermarkText = "انتخاب با F1";
            // 
            // ChSaken13
            // 
            this.ChSaken13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken13.AutoSize = true;
            this.ChSaken13.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken13.Location = new System.Drawing.Point(756, 110);
            this.ChSaken13.Name = "ChSaken13";
            this.ChSaken13.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChSaken13.Size = new System.Drawing.Size(97, 17);
            this.ChSaken13.TabIndex = 7;
            this.ChSaken13.Text = "محاسبه دستی";
            this.ChSaken13.UseVisualStyleBackColor = false;
            // 
            // TDate13
            // 
            this.TDate13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate13.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TDate13.Border.Class = "TextBoxBorder";
            this.TDate13.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDate13.Location = new System.Drawing.Point(311, 83);
            this.TDate13.MaxLength = 10;
            this.TDate13.Name = "TDate13";
            this.TDate13.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TDate13.Size = new System.Drawing.Size(114, 20);
            this.TDate13.TabIndex = 5;
            this.TDate13.TypeAll = fensaro.TypeAll.Date;
            this.TDate13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TId13
            // 
            this.TId13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId13.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TId13.Border.Class = "TextBoxBorder";
            this.TId13.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId13.Location = new System.Drawing.Point(11, 45);
            this.TId13.MaxLength = 9;
            this.TId13.Name = "TId13";
            this.TId13.NoeEjbariAll = fensaro.NoeEjbariAll.NotEjbari;
            this.TId13.ShortcutsEnabled = false;
            this.TId13.Size = new System.Drawing.Size(30, 20);
            this.TId13.TabIndex = 0;
            this.TId13.TypeAll = fensaro.TypeAll.number;
            this.TId13.Visible = false;
            this.TId13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId13.TextChanged += new System.EventHandler(this.TId13_TextChanged);
            // 
            // BtnDel13
            // 
            this.BtnDel13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnDel13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnDel13.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BtnDel13.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnDel13.Image = ((System.Drawing.Image)(resources.GetObject("BtnDel13.Image")));
            this.BtnDel13.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnDel13.Location = new System.Drawing.Point(159, 108);
            this.BtnDel13.Name = "BtnDel13";
            this.BtnDel13.Size = new System.Drawing.Size(90, 24);
            this.BtnDel13.TabIndex = 681;
            this.BtnDel13.Text = "حذف محاسبه";
            this.BtnDel13.Click += new System.EventHandler(this.BtnDel13_Click);
            // 
            // BtnMohasebe13
            // 
            this.BtnMohasebe13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnMohasebe13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnMohasebe13.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.BtnMohasebe13.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnMohasebe13.Image = ((System.Drawing.Image)(resources.GetObject("BtnMohasebe13.Image")));
            this.BtnMohasebe13.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnMohasebe13.Location = new System.Drawing.Point(66, 108);
            this.BtnMohasebe13.Name = "BtnMohasebe13";
            this.BtnMohasebe13.Size = new System.Drawing.Size(90, 24);
            this.BtnMohasebe13.TabIndex = 8;
            this.BtnMohasebe13.Text = "محاسبه";
            this.BtnMohasebe13.Click += new System.EventHandler(this.BtnMohasebe13_Click);
            // 
            // tabItem28
            // 
            this.tabItem28.AttachedControl = this.tabControlPanel28;
            this.tabItem28.Name = "tabItem28";
            this.tabItem28.Text = "مشخصات ";
            // 
            // Dg13
            // 
            this.Dg13.AlternatingColors = true;
            this.Dg13.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
            | System.Windows.Forms.AnchorStyles.Left) 
            | System.Windows.Forms.AnchorStyles.Right));
            this.Dg13.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg13_DesignTimeLayout.LayoutString = resources.GetString("Dg13_DesignTimeLayout.LayoutString");
            this.Dg13.DesignTimeLayout = Dg13_DesignTimeLayout;
            this.Dg13.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg13.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenTextChanges;
            this.Dg13.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg13.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg13.GroupByBoxVisible = false;
            this.Dg13.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg13.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg13.Location = new System.Drawing.Point(1, 0);
            this.Dg13.Name = "Dg13";
            this.Dg13.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg13.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg13.ScrollBarWidth = 17;
            this.Dg13.Size = new System.Drawing.Size(1018, 376);
            this.Dg13.TabIndex = 204;
            this.Dg13.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // tabItem27
            // 
            this.tabItem27.AttachedControl = this.tabControlPanel27;
            this.tabItem27.Name = "tabItem27";
            this.tabItem27.Text = "عوارض سطح روستا";
            // 
            // tabControlPanel13
            // 
            this.tabControlPanel13.Controls.Add(this.tabControl9);
            this.tabControlPanel13.Controls.Add(this.Dg8);
            this.tabControlPanel13.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel13.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel13.Name = "tabControlPanel13";
            this.tabControlPanel13.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel13.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel13.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel13.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel13.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel13.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel13.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel13.Style.GradientAngle = 90;
            this.tabControlPanel13.TabIndex = 8;
            this.tabControlPanel13.TabItem = this.tabItem13;
            // 
            // tabControl9
            // 
            this.tabControl9.BackColor = System.Drawing.Color.Transparent;
            // 
            // 
            // 
            // 
            // 
            // 
            this.tabControl9.CanReorderTabs = true;
            this.tabControl9.Controls.Add(this.tabControlPanel17);
            this.tabControl9.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl9.Location = new System.Drawing.Point(1, 381);
            this.tabControl9.Name = "tabControl9";
            this.tabControl9.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl9.SelectedTabIndex = 0;
            this.tabControl9.Size = new System.Drawing.Size(1018, 217);
            this.tabControl9.TabIndex = 195;
            this.tabControl9.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.SingleLine;
            this.tabControl9.Tabs.Add(this.tabItem17);
            this.tabControl9.TabsVisible = false;
            this.tabControl9.Text = "مشخصات مکان خصوصی";
            // 
            // tabControlPanel17
            // 
            this.tabControlPanel17.Controls.Add(this.labelX338);
            this.tabControlPanel17.Controls.Add(this.labelX337);
            this.tabControlPanel17.Controls.Add(this.comboTakhfif8);
            this.tabControlPanel17.Controls.Add(this.labelX262);
            this.tabControlPanel17.Controls.Add(this.BtnDel8);
            this.tabControlPanel17.Controls.Add(this.BtnMohasebe8);
            this.tabControlPanel17.Controls.Add(this.TAvarezKarshenasi8);
            this.tabControlPanel17.Controls.Add(this.labelX149);
            this.tabControlPanel17.Controls.Add(this.labelX140);
            this.tabControlPanel17.Controls.Add(this.labelX141);
            this.tabControlPanel17.Controls.Add(this.labelX142);
            this.tabControlPanel17.Controls.Add(this.labelX143);
            this.tabControlPanel17.Controls.Add(this.Co2_8);
            this.tabControlPanel17.Controls.Add(this.labelX167);
            this.tabControlPanel17.Controls.Add(this.Co1_8);
            this.tabControlPanel17.Controls.Add(this.labelX168);
            this.tabControlPanel17.Controls.Add(this.TMT8);
            this.tabControlPanel17.Controls.Add(this.TDT8);
            this.tabControlPanel17.Controls.Add(this.labelX144);
            this.tabControlPanel17.Controls.Add(this.TMabkol8);
            this.tabControlPanel17.Controls.Add(this.labelX145);
            this.tabControlPanel17.Controls.Add(this.labelX146);
            this.tabControlPanel17.Controls.Add(this.TMabAvarez8);
            this.tabControlPanel17.Controls.Add(this.TSumAvarez8);
        }
    }
}
