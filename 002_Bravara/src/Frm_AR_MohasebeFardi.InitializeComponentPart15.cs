/*
 * Sets up controls, grids and event handlers on several data-entry tab pages.
 */
namespace Bravara
{
    partial class Frm_AR_MohasebeFardi
    {
        /// <summary>
        /// Grid layouts and button images load from the form's resources.
        /// </summary>
        private void InitializeComponentPart15()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_MohasebeFardi));
            Janus.Windows.GridEX.GridEXLayout Dg10_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout Dg11_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            // 
            // labelX188
            // 
            this.labelX188.BackColor = System.Drawing.Color.Transparent;
            this.labelX188.Location = new System.Drawing.Point(931, 143);
            this.labelX188.Name = "labelX188";
            this.labelX188.Size = new System.Drawing.Size(24, 15);
            this.labelX188.TabIndex = 555;
            this.labelX188.Text = "شرح";
            // 
            // TSharh10
            // 
            this.TSharh10.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh10.BackColor = System.Drawing.Color.White;
            this.TSharh10.Border.Class = "TextBoxBorder";
            this.TSharh10.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharh10.Location = new System.Drawing.Point(63, 143);
            this.TSharh10.MaxLength = 150;
            this.TSharh10.Name = "TSharh10";
            this.TSharh10.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TSharh10.Size = new System.Drawing.Size(783, 20);
            this.TSharh10.TabIndex = 15;
            this.TSharh10.TypeAll = fensaro.TypeAll.Horof;
            this.TSharh10.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX189
            // 
            this.labelX189.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX189.AutoSize = true;
            this.labelX189.BackColor = System.Drawing.Color.Transparent;
            this.labelX189.Location = new System.Drawing.Point(161, 43);
            this.labelX189.Name = "labelX189";
            this.labelX189.Size = new System.Drawing.Size(50, 15);
            this.labelX189.TabIndex = 553;
            this.labelX189.Text = "تاریخ اعتبار";
            // 
            // MohatPay10
            // 
            this.MohatPay10.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MohatPay10.BackColor = System.Drawing.Color.LemonChiffon;
            this.MohatPay10.Border.Class = "TextBoxBorder";
            this.MohatPay10.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.MohatPay10.Location = new System.Drawing.Point(63, 42);
            this.MohatPay10.MaxLength = 10;
            this.MohatPay10.Name = "MohatPay10";
            this.MohatPay10.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.MohatPay10.Size = new System.Drawing.Size(92, 20);
            this.MohatPay10.TabIndex = 5;
            this.MohatPay10.TypeAll = fensaro.TypeAll.Tarikh;
            this.MohatPay10.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TNameShakhash10
            // 
            this.TNameShakhash10.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameShakhash10.BackColor = System.Drawing.Color.LemonChiffon;
            this.TNameShakhash10.Border.Class = "TextBoxBorder";
            this.TNameShakhash10.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TNameShakhash10.Location = new System.Drawing.Point(63, 16);
            this.TNameShakhash10.MaxLength = 150;
            this.TNameShakhash10.Name = "TNameShakhash10";
            this.TNameShakhash10.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TNameShakhash10.ReadOnly = true;
            this.TNameShakhash10.Size = new System.Drawing.Size(272, 20);
            this.TNameShakhash10.TabIndex = 2;
            this.TNameShakhash10.TypeAll = fensaro.TypeAll.Horof;
            this.TNameShakhash10.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNameShakhash10.WatermarkText = "انتخاب باF1";
            // 
            // ChSaken10
            // 
            this.ChSaken10.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken10.AutoSize = true;
            this.ChSaken10.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken10.Location = new System.Drawing.Point(755, 98);
            this.ChSaken10.Name = "ChSaken10";
            this.ChSaken10.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChSaken10.Size = new System.Drawing.Size(97, 17);
            this.ChSaken10.TabIndex = 8;
            this.ChSaken10.Text = "محاسبه دستی";
            this.ChSaken10.UseVisualStyleBackColor = false;
            // 
            // TDate10
            // 
            this.TDate10.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate10.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDate10.Border.Class = "TextBoxBorder";
            this.TDate10.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDate10.Location = new System.Drawing.Point(243, 42);
            this.TDate10.MaxLength = 10;
            this.TDate10.Name = "TDate10";
            this.TDate10.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TDate10.Size = new System.Drawing.Size(92, 20);
            this.TDate10.TabIndex = 4;
            this.TDate10.TypeAll = fensaro.TypeAll.Tarikh;
            this.TDate10.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TShSabti10
            // 
            this.TShSabti10.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TShSabti10.BackColor = System.Drawing.Color.LemonChiffon;
            this.TShSabti10.Border.Class = "TextBoxBorder";
            this.TShSabti10.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TShSabti10.Location = new System.Drawing.Point(533, 16);
            this.TShSabti10.MaxLength = 150;
            this.TShSabti10.Name = "TShSabti10";
            this.TShSabti10.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TShSabti10.ReadOnly = true;
            this.TShSabti10.Size = new System.Drawing.Size(313, 20);
            this.TShSabti10.TabIndex = 1;
            this.TShSabti10.TypeAll = fensaro.TypeAll.Horof;
            this.TShSabti10.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TShSabti10.WatermarkText = "انتخاب باF1";
            // 
            // TId10
            // 
            this.TId10.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId10.BackColor = System.Drawing.Color.White;
            this.TId10.Border.Class = "TextBoxBorder";
            this.TId10.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId10.Location = new System.Drawing.Point(11, 39);
            this.TId10.MaxLength = 9;
            this.TId10.Name = "TId10";
            this.TId10.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TId10.ShortcutsEnabled = false;
            this.TId10.Size = new System.Drawing.Size(30, 20);
            this.TId10.TabIndex = 0;
            this.TId10.TypeAll = fensaro.TypeAll.Adad;
            this.TId10.Visible = false;
            this.TId10.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId10.TextChanged += new System.EventHandler(this.TId10_TextChanged);
            // 
            // tabItem20
            // 
            this.tabItem20.AttachedControl = this.tabControlPanel20;
            this.tabItem20.Name = "tabItem20";
            this.tabItem20.Text = "مشخصات ";
            // 
            // Dg10
            // 
            this.Dg10.AlternatingColors = true;
            this.Dg10.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.Dg10.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg10_DesignTimeLayout.LayoutString = resources.GetString("Dg10_DesignTimeLayout.LayoutString");
            this.Dg10.DesignTimeLayout = Dg10_DesignTimeLayout;
            this.Dg10.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg10.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg10.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg10.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg10.GroupByBoxVisible = false;
            this.Dg10.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg10.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg10.Location = new System.Drawing.Point(1, 0);
            this.Dg10.Name = "Dg10";
            this.Dg10.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg10.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg10.ScrollBarWidth = 17;
            this.Dg10.Size = new System.Drawing.Size(1018, 388);
            this.Dg10.TabIndex = 196;
            this.Dg10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // tabItem19
            // 
            this.tabItem19.AttachedControl = this.tabControlPanel19;
            this.tabItem19.Name = "tabItem19";
            this.tabItem19.Text = "عوارض فعالیت های فصلی و دائم";
            // 
            // tabControlPanel23
            // 
            this.tabControlPanel23.Controls.Add(this.tabControl13);
            this.tabControlPanel23.Controls.Add(this.Dg11);
            this.tabControlPanel23.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel23.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel23.Name = "tabControlPanel23";
            this.tabControlPanel23.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel23.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel23.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel23.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel23.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel23.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel23.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel23.Style.GradientAngle = 90;
            this.tabControlPanel23.TabIndex = 12;
            this.tabControlPanel23.TabItem = this.tabItem23;
            // 
            // tabControl13
            // 
            this.tabControl13.BackColor = System.Drawing.Color.Transparent;
            this.tabControl13.CanReorderTabs = true;
            this.tabControl13.Controls.Add(this.tabControlPanel24);
            this.tabControl13.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl13.Location = new System.Drawing.Point(1, 394);
            this.tabControl13.Name = "tabControl13";
            this.tabControl13.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl13.SelectedTabIndex = 0;
            this.tabControl13.Size = new System.Drawing.Size(1018, 204);
            this.tabControl13.TabIndex = 201;
            this.tabControl13.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl13.Tabs.Add(this.tabItem24);
            this.tabControl13.TabsVisible = false;
            this.tabControl13.Text = "مشخصات مکان خصوصی";
            // 
            // tabControlPanel24
            // 
            this.tabControlPanel24.Controls.Add(this.labelX334);
            this.tabControlPanel24.Controls.Add(this.labelX333);
            this.tabControlPanel24.Controls.Add(this.comboTakhfif11);
            this.tabControlPanel24.Controls.Add(this.labelX259);
            this.tabControlPanel24.Controls.Add(this.Co2_11);
            this.tabControlPanel24.Controls.Add(this.labelX163);
            this.tabControlPanel24.Controls.Add(this.Co1_11);
            this.tabControlPanel24.Controls.Add(this.labelX162);
            this.tabControlPanel24.Controls.Add(this.labelX203);
            this.tabControlPanel24.Controls.Add(this.labelX152);
            this.tabControlPanel24.Controls.Add(this.labelX186);
            this.tabControlPanel24.Controls.Add(this.TTMT);
            this.tabControlPanel24.Controls.Add(this.labelX191);
            this.tabControlPanel24.Controls.Add(this.TMST);
            this.tabControlPanel24.Controls.Add(this.labelX193);
            this.tabControlPanel24.Controls.Add(this.TMT11);
            this.tabControlPanel24.Controls.Add(this.TDT11);
            this.tabControlPanel24.Controls.Add(this.labelX204);
            this.tabControlPanel24.Controls.Add(this.TMabkol11);
            this.tabControlPanel24.Controls.Add(this.labelX205);
            this.tabControlPanel24.Controls.Add(this.TMabAvarez11);
            this.tabControlPanel24.Controls.Add(this.labelX206);
            this.tabControlPanel24.Controls.Add(this.labelX207);
            this.tabControlPanel24.Controls.Add(this.TSharh11);
            this.tabControlPanel24.Controls.Add(this.labelX208);
            this.tabControlPanel24.Controls.Add(this.MohatPay11);
            this.tabControlPanel24.Controls.Add(this.TNameShakhash11);
            this.tabControlPanel24.Controls.Add(this.ChSaken11);
            this.tabControlPanel24.Controls.Add(this.TDate11);
            this.tabControlPanel24.Controls.Add(this.TShSabti11);
            this.tabControlPanel24.Controls.Add(this.TId11);
            this.tabControlPanel24.Controls.Add(this.BtnDel11);
            this.tabControlPanel24.Controls.Add(this.BtnMohasebe11);
            this.tabControlPanel24.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel24.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel24.Name = "tabControlPanel24";
            this.tabControlPanel24.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel24.Size = new System.Drawing.Size(1018, 178);
            this.tabControlPanel24.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel24.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel24.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel24.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel24.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel24.Style.GradientAngle = 90;
            this.tabControlPanel24.TabIndex = 1;
            this.tabControlPanel24.TabItem = this.tabItem24;
            // 
            // labelX334
            // 
            this.labelX334.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX334.AutoSize = true;
            this.labelX334.BackColor = System.Drawing.Color.Transparent;
            this.labelX334.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.labelX334.ForeColor = System.Drawing.Color.Red;
            this.labelX334.Location = new System.Drawing.Point(900, 71);
            this.labelX334.Name = "labelX334";
            this.labelX334.Size = new System.Drawing.Size(10, 19);
            this.labelX334.TabIndex = 10000142;
            this.labelX334.Text = "*";
            // 
            // labelX333
            // 
            this.labelX333.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX333.AutoSize = true;
            this.labelX333.BackColor = System.Drawing.Color.Transparent;
            this.labelX333.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.labelX333.ForeColor = System.Drawing.Color.Red;
            this.labelX333.Location = new System.Drawing.Point(908, 43);
            this.labelX333.Name = "labelX333";
            this.labelX333.Size = new System.Drawing.Size(10, 19);
            this.labelX333.TabIndex = 10000141;
            this.labelX333.Text = "*";
            // 
            // comboTakhfif11
            // 
            this.comboTakhfif11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboTakhfif11.DisplayMember = "Text";
            this.comboTakhfif11.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboTakhfif11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboTakhfif11.FormattingEnabled = true;
            this.comboTakhfif11.ItemHeight = 14;
            this.comboTakhfif11.Items.AddRange(new object[] {
            this.comboItem202,
            this.comboItem203,
            this.comboItem204,
            this.comboItem205});
            this.comboTakhfif11.Location = new System.Drawing.Point(533, 117);
            this.comboTakhfif11.Name = "comboTakhfif11";
            this.comboTakhfif11.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboTakhfif11.Size = new System.Drawing.Size(133, 20);
            this.comboTakhfif11.TabIndex = 12;
            this.comboTakhfif11.SelectedIndexChanged += new System.EventHandler(this.comboTakhfif11_SelectedIndexChanged);
            // 
            // comboItem202
            // 
            this.comboItem202.Text = "افراد بهزیستی";
            this.comboItem202.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem202.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem203
            // 
            this.comboItem203.Text = "کمیته امداد";
            this.comboItem203.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem203.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem204
            // 
            this.comboItem204.Text = "مجوز شورا";
            this.comboItem204.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem204.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem205
            // 
            this.comboItem205.Text = "ندارد";
            this.comboItem205.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem205.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX259
            // 
            this.labelX259.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX259.AutoSize = true;
            this.labelX259.BackColor = System.Drawing.Color.Transparent;
            this.labelX259.Location = new System.Drawing.Point(669, 120);
            this.labelX259.Name = "labelX259";
            this.labelX259.Size = new System.Drawing.Size(63, 15);
            this.labelX259.TabIndex = 10000140;
            this.labelX259.Text = "شرایط تخفیف";
            // 
            // Co2_11
            // 
            this.Co2_11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Co2_11.DisplayMember = "Text";
            this.Co2_11.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.Co2_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.Co2_11.FormattingEnabled = true;
            this.Co2_11.ItemHeight = 14;
            this.Co2_11.Items.AddRange(new object[] {
            this.comboItem103,
            this.comboItem104,
            this.comboItem105});
            this.Co2_11.Location = new System.Drawing.Point(535, 43);
            this.Co2_11.Name = "Co2_11";
            this.Co2_11.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Co2_11.Size = new System.Drawing.Size(308, 20);
            this.Co2_11.TabIndex = 3;
            this.Co2_11.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co2_11_KeyDown);
            // 
            // comboItem103
            // 
            this.comboItem103.Text = "مسکونی";
            this.comboItem103.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem103.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem104
            // 
            this.comboItem104.Text = "تجاری";
            this.comboItem104.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem104.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem105
            // 
            this.comboItem105.Text = "اداری";
            this.comboItem105.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem105.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX163
            // 
            this.labelX163.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX163.AutoSize = true;
            this.labelX163.BackColor = System.Drawing.Color.Transparent;
            this.labelX163.Location = new System.Drawing.Point(921, 44);
            this.labelX163.Name = "labelX163";
            this.labelX163.Size = new System.Drawing.Size(31, 15);
            this.labelX163.TabIndex = 687;
            this.labelX163.Text = "کاربری";
            // 
            // Co1_11
            // 
            this.Co1_11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Co1_11.DisplayMember = "Text";
            this.Co1_11.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.Co1_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.Co1_11.FormattingEnabled = true;
            this.Co1_11.ItemHeight = 14;
            this.Co1_11.Items.AddRange(new object[] {
            this.comboItem42,
            this.comboItem113,
            this.comboItem114,
            this.comboItem115,
            this.comboItem116,
            this.comboItem117});
            this.Co1_11.Location = new System.Drawing.Point(535, 69);
            this.Co1_11.Name = "Co1_11";
            this.Co1_11.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Co1_11.Size = new System.Drawing.Size(308, 20);
            this.Co1_11.TabIndex = 6;
            this.Co1_11.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co1_11_KeyDown);
            // 
            // comboItem42
            // 
            this.comboItem42.Text = "تابلوهای نصب شده بررونما ،دیوار جانبی";
            this.comboItem42.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem42.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem113
            // 
            this.comboItem113.Text = "تابلوهای تجاری نصب شده در سر در واحد های تبلیغ کالاهای تجاری ایرانی";
            this.comboItem113.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem113.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem114
            // 
            this.comboItem114.Text = "تابلوهای تجاری نصب شده در سر در واحد های تبلیغ کالاهای تجاری خارجی";
            this.comboItem114.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem114.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem115
            // 
            this.comboItem115.Text = "تابلوهای تجاری نصب شده در سر درب با تبلیغ اشتراکی کالاهای داخلی وخارجی";
            this.comboItem115.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem115.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem116
            // 
            this.comboItem116.Text = "تابلوهای تجاری نصب شده در پمپ بنزین هاوپمپ گاز وسایر فضاهای روباز";
            this.comboItem116.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem116.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem117
            // 
            this.comboItem117.Text = "تابلوهای روان یاLED";
            this.comboItem117.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem117.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX162
            // 
            this.labelX162.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX162.AutoSize = true;
            this.labelX162.BackColor = System.Drawing.Color.Transparent;
            this.labelX162.Location = new System.Drawing.Point(916, 71);
            this.labelX162.Name = "labelX162";
            this.labelX162.Size = new System.Drawing.Size(38, 15);
            this.labelX162.TabIndex = 685;
            this.labelX162.Text = "نوع تابلو";
            // 
            // labelX203
            // 
            this.labelX203.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX203.AutoSize = true;
            this.labelX203.BackColor = System.Drawing.Color.Transparent;
            this.labelX203.Location = new System.Drawing.Point(855, 17);
            this.labelX203.Name = "labelX203";
            this.labelX203.Size = new System.Drawing.Size(102, 15);
            this.labelX203.TabIndex = 684;
            this.labelX203.Text = "شماره پلاک ثبتی ملک";
            // 
            // labelX152
            // 
            this.labelX152.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX152.AutoSize = true;
            this.labelX152.BackColor = System.Drawing.Color.Transparent;
            this.labelX152.Location = new System.Drawing.Point(430, 21);
            this.labelX152.Name = "labelX152";
            this.labelX152.Size = new System.Drawing.Size(33, 15);
            this.labelX152.TabIndex = 593;
            this.labelX152.Text = "شخص";
            // 
            // labelX186
            // 
            this.labelX186.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX186.AutoSize = true;
            this.labelX186.BackColor = System.Drawing.Color.Transparent;
            this.labelX186.Location = new System.Drawing.Point(173, 68);
            this.labelX186.Name = "labelX186";
            this.labelX186.Size = new System.Drawing.Size(86, 15);
            this.labelX186.TabIndex = 592;
            this.labelX186.Text = "تعداد ماه نصب تابلو";
            // 
            // TTMT
            // 
            this.TTMT.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TTMT.BackColor = System.Drawing.Color.LemonChiffon;
            this.TTMT.Border.Class = "TextBoxBorder";
            this.TTMT.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TTMT.Location = new System.Drawing.Point(62, 67);
            this.TTMT.MaxLength = 3;
            this.TTMT.Name = "TTMT";
            this.TTMT.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TTMT.Size = new System.Drawing.Size(105, 20);
            this.TTMT.TabIndex = 8;
            this.TTMT.TypeAll = fensaro.TypeAll.Adad;
            this.TTMT.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX191
            // 
            this.labelX191.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX191.AutoSize = true;
            this.labelX191.BackColor = System.Drawing.Color.Transparent;
            this.labelX191.Location = new System.Drawing.Point(397, 67);
            this.labelX191.Name = "labelX191";
            this.labelX191.Size = new System.Drawing.Size(60, 15);
            this.labelX191.TabIndex = 590;
            this.labelX191.Text = "مساحت تابلو";
            // 
            // TMST
            // 
            this.TMST.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMST.BackColor = System.Drawing.Color.LemonChiffon;
            this.TMST.Border.Class = "TextBoxBorder";
            this.TMST.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMST.Location = new System.Drawing.Point(270, 67);
            this.TMST.MaxLength = 9;
            this.TMST.Name = "TMST";
            this.TMST.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TMST.Size = new System.Drawing.Size(105, 20);
            this.TMST.TabIndex = 7;
            this.TMST.TypeAll = fensaro.TypeAll.Horof;
            this.TMST.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMST.WatermarkText = "متر مربع";
            this.TMST.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMST_KeyPress);
            // 
            // labelX193
            // 
            this.labelX193.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX193.AutoSize = true;
            this.labelX193.BackColor = System.Drawing.Color.Transparent;
            this.labelX193.Location = new System.Drawing.Point(401, 47);
            this.labelX193.Name = "labelX193";
            this.labelX193.Size = new System.Drawing.Size(62, 15);
            this.labelX193.TabIndex = 571;
            this.labelX193.Text = "تاریخ محاسبه";
            // 
            // TMT11
            // 
            this.TMT11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMT11.BackColor = System.Drawing.Color.White;
            this.TMT11.Border.Class = "TextBoxBorder";
            this.TMT11.Enabled = false;
            this.TMT11.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMT11.Location = new System.Drawing.Point(347, 118);
            this.TMT11.MaxLength = 15;
            this.TMT11.Name = "TMT11";
            this.TMT11.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TMT11.Size = new System.Drawing.Size(98, 20);
            this.TMT11.TabIndex = 14;
            this.TMT11.TypeAll = fensaro.TypeAll.Mablagh;
            this.TMT11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMT11.WatermarkText = "مبلغ";
            // 
            // TDT11
            // 
            this.TDT11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDT11.BackColor = System.Drawing.Color.White;
            this.TDT11.Border.Class = "TextBoxBorder";
            this.TDT11.Enabled = false;
            this.TDT11.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDT11.Location = new System.Drawing.Point(444, 118);
            this.TDT11.MaxLength = 5;
            this.TDT11.Name = "TDT11";
            this.TDT11.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TDT11.Size = new System.Drawing.Size(42, 20);
            this.TDT11.TabIndex = 13;
            this.TDT11.TypeAll = fensaro.TypeAll.Horof;
            this.TDT11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDT11.WatermarkText = "درصد";
            // 
            // labelX204
            // 
            this.labelX204.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX204.AutoSize = true;
            this.labelX204.BackColor = System.Drawing.Color.Transparent;
            this.labelX204.Location = new System.Drawing.Point(254, 119);
            this.labelX204.Name = "labelX204";
            this.labelX204.Size = new System.Drawing.Size(84, 15);
            this.labelX204.TabIndex = 584;
            this.labelX204.Text = "مبلغ پس از تخفیف";
            // 
            // TMabkol11
            // 
            this.TMabkol11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabkol11.BackColor = System.Drawing.Color.White;
            this.TMabkol11.Border.Class = "TextBoxBorder";
            this.TMabkol11.Enabled = false;
            this.TMabkol11.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabkol11.Location = new System.Drawing.Point(63, 117);
            this.TMabkol11.MaxLength = 15;
            this.TMabkol11.Name = "TMabkol11";
            this.TMabkol11.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TMabkol11.Size = new System.Drawing.Size(185, 20);
            this.TMabkol11.TabIndex = 0;
            this.TMabkol11.TypeAll = fensaro.TypeAll.Mablagh;
            this.TMabkol11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX205
            // 
            this.labelX205.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX205.AutoSize = true;
            this.labelX205.BackColor = System.Drawing.Color.Transparent;
            this.labelX205.Location = new System.Drawing.Point(487, 120);
            this.labelX205.Name = "labelX205";
            this.labelX205.Size = new System.Drawing.Size(32, 15);
            this.labelX205.TabIndex = 582;
            this.labelX205.Text = "تخفیف";
            // 
            // TMabAvarez11
            // 
            this.TMabAvarez11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabAvarez11.BackColor = System.Drawing.Color.White;
            this.TMabAvarez11.Border.Class = "TextBoxBorder";
            this.TMabAvarez11.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabAvarez11.Location = new System.Drawing.Point(741, 119);
            this.TMabAvarez11.MaxLength = 15;
            this.TMabAvarez11.Name = "TMabAvarez11";
            this.TMabAvarez11.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TMabAvarez11.Size = new System.Drawing.Size(105, 20);
            this.TMabAvarez11.TabIndex = 11;
            this.TMabAvarez11.TypeAll = fensaro.TypeAll.Mablagh;
            this.TMabAvarez11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMabAvarez11.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMabAvarez11_KeyUp);
            // 
            // labelX206
            // 
            this.labelX206.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX206.AutoSize = true;
            this.labelX206.BackColor = System.Drawing.Color.Transparent;
            this.labelX206.Location = new System.Drawing.Point(899, 118);
            this.labelX206.Name = "labelX206";
            this.labelX206.Size = new System.Drawing.Size(55, 15);
            this.labelX206.TabIndex = 580;
            this.labelX206.Text = "مبلغ عوارض";
            // 
            // labelX207
            // 
            this.labelX207.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX207.AutoSize = true;
            this.labelX207.BackColor = System.Drawing.Color.Transparent;
            this.labelX207.Location = new System.Drawing.Point(931, 144);
            this.labelX207.Name = "labelX207";
            this.labelX207.Size = new System.Drawing.Size(24, 15);
            this.labelX207.TabIndex = 579;
            this.labelX207.Text = "شرح";
            // 
            // TSharh11
            // 
            this.TSharh11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh11.BackColor = System.Drawing.Color.White;
            this.TSharh11.Border.Class = "TextBoxBorder";
            this.TSharh11.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharh11.Location = new System.Drawing.Point(63, 143);
            this.TSharh11.MaxLength = 150;
            this.TSharh11.Name = "TSharh11";
            this.TSharh11.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TSharh11.Size = new System.Drawing.Size(783, 20);
            this.TSharh11.TabIndex = 15;
            this.TSharh11.TypeAll = fensaro.TypeAll.Horof;
            this.TSharh11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX208
            // 
            this.labelX208.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX208.AutoSize = true;
            this.labelX208.BackColor = System.Drawing.Color.Transparent;
            this.labelX208.Location = new System.Drawing.Point(187, 47);
            this.labelX208.Name = "labelX208";
            this.labelX208.Size = new System.Drawing.Size(50, 15);
            this.labelX208.TabIndex = 577;
            this.labelX208.Text = "تاریخ اعتبار";
            // 
            // MohatPay11
            // 
            this.MohatPay11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MohatPay11.BackColor = System.Drawing.Color.LemonChiffon;
            this.MohatPay11.Border.Class = "TextBoxBorder";
            this.MohatPay11.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.MohatPay11.Location = new System.Drawing.Point(63, 42);
            this.MohatPay11.MaxLength = 10;
            this.MohatPay11.Name = "MohatPay11";
            this.MohatPay11.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.MohatPay11.Size = new System.Drawing.Size(104, 20);
            this.MohatPay11.TabIndex = 5;
            this.MohatPay11.TypeAll = fensaro.TypeAll.Tarikh;
            this.MohatPay11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TNameShakhash11
            // 
            this.TNameShakhash11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameShakhash11.BackColor = System.Drawing.Color.LemonChiffon;
            this.TNameShakhash11.Border.Class = "TextBoxBorder";
            this.TNameShakhash11.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TNameShakhash11.Location = new System.Drawing.Point(63, 16);
            this.TNameShakhash11.MaxLength = 150;
            this.TNameShakhash11.Name = "TNameShakhash11";
            this.TNameShakhash11.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TNameShakhash11.ReadOnly = true;
            this.TNameShakhash11.Size = new System.Drawing.Size(312, 20);
            this.TNameShakhash11.TabIndex = 2;
            this.TNameShakhash11.TypeAll = fensaro.TypeAll.Horof;
            this.TNameShakhash11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNameShakhash11.WatermarkText = "انتخاب با F1";
            // 
            // ChSaken11
            // 
            this.ChSaken11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken11.AutoSize = true;
            this.ChSaken11.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken11.Location = new System.Drawing.Point(755, 98);
            this.ChSaken11.Name = "ChSaken11";
            this.ChSaken11.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChSaken11.Size = new System.Drawing.Size(97, 17);
            this.ChSaken11.TabIndex = 9;
            this.ChSaken11.Text = "محاسبه دستی";
            this.ChSaken11.UseVisualStyleBackColor = false;
            // 
            // TDate11
            // 
            this.TDate11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate11.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDate11.Border.Class = "TextBoxBorder";
            this.TDate11.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDate11.Location = new System.Drawing.Point(270, 41);
            this.TDate11.MaxLength = 10;
            this.TDate11.Name = "TDate11";
            this.TDate11.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TDate11.Size = new System.Drawing.Size(105, 20);
            this.TDate11.TabIndex = 4;
            this.TDate11.TypeAll = fensaro.TypeAll.Tarikh;
            this.TDate11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // TShSabti11
            // 
            this.TShSabti11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TShSabti11.BackColor = System.Drawing.Color.LemonChiffon;
            this.TShSabti11.Border.Class = "TextBoxBorder";
            this.TShSabti11.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TShSabti11.Location = new System.Drawing.Point(533, 16);
            this.TShSabti11.MaxLength = 150;
            this.TShSabti11.Name = "TShSabti11";
            this.TShSabti11.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TShSabti11.ReadOnly = true;
            this.TShSabti11.Size = new System.Drawing.Size(313, 20);
            this.TShSabti11.TabIndex = 1;
            this.TShSabti11.TypeAll = fensaro.TypeAll.Horof;
            this.TShSabti11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TShSabti11.WatermarkText = "انتخاب با F1";
            // 
            // TId11
            // 
            this.TId11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId11.BackColor = System.Drawing.Color.White;
            this.TId11.Border.Class = "TextBoxBorder";
            this.TId11.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId11.Location = new System.Drawing.Point(11, 39);
            this.TId11.MaxLength = 9;
            this.TId11.Name = "TId11";
            this.TId11.NoeEjbariAll = fensaro.NoeEjbariAll.Ekhtiari;
            this.TId11.ShortcutsEnabled = false;
            this.TId11.Size = new System.Drawing.Size(30, 20);
            this.TId11.TabIndex = 0;
            this.TId11.TypeAll = fensaro.TypeAll.Adad;
            this.TId11.Visible = false;
            this.TId11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId11.TextChanged += new System.EventHandler(this.TId11_TextChanged);
            // 
            // BtnDel11
            // 
            this.BtnDel11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnDel11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnDel11.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground;
            this.BtnDel11.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnDel11.Image = ((System.Drawing.Image)(resources.GetObject("BtnDel11.Image")));
            this.BtnDel11.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnDel11.Location = new System.Drawing.Point(158, 89);
            this.BtnDel11.Name = "BtnDel11";
            this.BtnDel11.Size = new System.Drawing.Size(90, 24);
            this.BtnDel11.TabIndex = 683;
            this.BtnDel11.Text = "حذف محاسبه";
            this.BtnDel11.Click += new System.EventHandler(this.BtnDel11_Click);
            // 
            // BtnMohasebe11
            // 
            this.BtnMohasebe11.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnMohasebe11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnMohasebe11.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground;
            this.BtnMohasebe11.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnMohasebe11.Image = ((System.Drawing.Image)(resources.GetObject("BtnMohasebe11.Image")));
            this.BtnMohasebe11.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnMohasebe11.Location = new System.Drawing.Point(65, 89);
            this.BtnMohasebe11.Name = "BtnMohasebe11";
            this.BtnMohasebe11.Size = new System.Drawing.Size(90, 24);
            this.BtnMohasebe11.TabIndex = 10;
            this.BtnMohasebe11.Text = "محاسبه";
            this.BtnMohasebe11.Click += new System.EventHandler(this.BtnMohasebe11_Click);
            // 
            // tabItem24
            // 
            this.tabItem24.AttachedControl = this.tabControlPanel24;
            this.tabItem24.Name = "tabItem24";
            this.tabItem24.Text = "مشخصات ";
            // 
            // Dg11
            // 
            this.Dg11.AlternatingColors = true;
            this.Dg11.Anchor = System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right;
            this.Dg11.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg11_DesignTimeLayout.LayoutString = resources.GetString("Dg11_DesignTimeLayout.LayoutString");
            this.Dg11.DesignTimeLayout = Dg11_DesignTimeLayout;
            this.Dg11.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg11.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg11.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg11.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg11.GroupByBoxVisible = false;
            this.Dg11.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg11.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg11.Location = new System.Drawing.Point(1, 0);
            this.Dg11.Name = "Dg11";
            this.Dg11.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg11.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg11.ScrollBarWidth = 17;
            this.Dg11.Size = new System.Drawing.Size(1018, 388);
            this.Dg11.TabIndex = 200;
            this.Dg11.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // tabItem23
            // 
            this.tabItem23.AttachedControl = this.tabControlPanel23;
            this.tabItem23.Name = "tabItem23";
            this.tabItem23.Text = "عوارض تابلوهای تبلیغاتی ";
            // 
            // tabControlPanel25
            // 
            this.tabControlPanel25.Controls.Add(this.tabControl14);
            this.tabControlPanel25.Controls.Add(this.Dg12);
            this.tabControlPanel25.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel25.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel25.Name = "tabControlPanel25";
            this.tabControlPanel25.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel25.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel25.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel25.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel25.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel25.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel25.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right | DevComponents.DotNetBar.eBorderSide.Bottom;
            this.tabControlPanel25.Style.GradientAngle = 90;
            this.tabControlPanel25.TabIndex = 13;
            this.tabControlPanel25.TabItem = this.tabItem25;
            // 
            // tabControl14
            // 
            this.tabControl14.BackColor = System.Drawing.Color.Transparent;
            this.tabControl14.CanReorderTabs = true;
            this.tabControl14.Controls.Add(this.tabControlPanel26);
            this.tabControl14.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl14.Location = new System.Drawing.Point(1, 394);
            this.tabControl14.Name = "tabControl14";
            this.tabControl14.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl14.SelectedTabIndex = 0;
            this.tabControl14.Size = new System.Drawing.Size(1018, 204);
            this.tabControl14.TabIndex = 203;
            this.tabControl14.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl14.Tabs.Add(this.tabItem26);
            this.tabControl14.TabsVisible = false;
            this.tabControl14.Text = "مشخصات مکان خصوصی";
            // 
            // tabControlPanel26
            // 
            this.tabControlPanel26.Controls.Add(this.comboTakhfif12);
            this.tabControlPanel26.Controls.Add(this.labelX258);
            this.tabControlPanel26.Controls.Add(this.BtnDel12);
        }
    }
}
