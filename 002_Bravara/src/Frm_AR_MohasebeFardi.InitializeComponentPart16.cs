namespace Bravara
{
    public partial class Frm_AR_MohasebeFardi : System.Windows.Forms.Form
    {
        #region Windows Form Designer generated code


        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponentPart16()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_MohasebeFardi));
            Janus.Windows.GridEX.GridEXLayout Dg12_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout Dg19_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.tabControlPanel26.Controls.Add(this.BtnMohasebe12);
            this.tabControlPanel26.Controls.Add(this.TDarsadAzaf);
            this.tabControlPanel26.Controls.Add(this.labelX209);
            this.tabControlPanel26.Controls.Add(this.ChGAmd);
            this.tabControlPanel26.Controls.Add(this.TOmreDarakht);
            this.tabControlPanel26.Controls.Add(this.labelX211);
            this.tabControlPanel26.Controls.Add(this.labelX212);
            this.tabControlPanel26.Controls.Add(this.labelX213);
            this.tabControlPanel26.Controls.Add(this.TMT12);
            this.tabControlPanel26.Controls.Add(this.TDT12);
            this.tabControlPanel26.Controls.Add(this.labelX215);
            this.tabControlPanel26.Controls.Add(this.TMabkol12);
            this.tabControlPanel26.Controls.Add(this.labelX216);
            this.tabControlPanel26.Controls.Add(this.TMabAvarez12);
            this.tabControlPanel26.Controls.Add(this.labelX217);
            this.tabControlPanel26.Controls.Add(this.labelX218);
            this.tabControlPanel26.Controls.Add(this.TSharh12);
            this.tabControlPanel26.Controls.Add(this.labelX219);
            this.tabControlPanel26.Controls.Add(this.MohatPay12);
            this.tabControlPanel26.Controls.Add(this.TNameShakhash12);
            this.tabControlPanel26.Controls.Add(this.ChSaken12);
            this.tabControlPanel26.Controls.Add(this.TDate12);
            this.tabControlPanel26.Controls.Add(this.TId12);
            this.tabControlPanel26.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel26.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel26.Name = "tabControlPanel26";
            this.tabControlPanel26.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel26.Size = new System.Drawing.Size(1018, 178);
            // 
            // 
            // 
            this.tabControlPanel26.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel26.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel26.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel26.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel26.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom | DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right;
            this.tabControlPanel26.Style.GradientAngle = 90;
            this.tabControlPanel26.TabIndex = 1;
            this.tabControlPanel26.TabItem = this.tabItem26;
            // 
            // comboTakhfif12
            // 
            this.comboTakhfif12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboTakhfif12.DisplayMember = "Text";
            this.comboTakhfif12.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboTakhfif12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboTakhfif12.FormattingEnabled = true;
            this.comboTakhfif12.ItemHeight = 14;
            this.comboTakhfif12.Items.AddRange(new object[] {
            this.comboItem198,
            this.comboItem199,
            this.comboItem200,
            this.comboItem201});
            this.comboTakhfif12.Location = new System.Drawing.Point(565, 104);
            this.comboTakhfif12.Name = "comboTakhfif12";
            this.comboTakhfif12.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboTakhfif12.Size = new System.Drawing.Size(125, 20);
            this.comboTakhfif12.TabIndex = 9;
            this.comboTakhfif12.SelectedIndexChanged += new System.EventHandler(this.comboTakhfif12_SelectedIndexChanged);
            // 
            // comboItem198
            // 
            this.comboItem198.Text = "افراد بهزیستی";
            this.comboItem198.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem198.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem199
            // 
            this.comboItem199.Text = "کمیته امداد";
            this.comboItem199.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem199.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem200
            // 
            this.comboItem200.Text = "مجوز شورا";
            this.comboItem200.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem200.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem201
            // 
            this.comboItem201.Text = "ندارد";
            this.comboItem201.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem201.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX258
            // 
            this.labelX258.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX258.AutoSize = true;
            this.labelX258.BackColor = System.Drawing.Color.Transparent;
            this.labelX258.Location = new System.Drawing.Point(691, 107);
            this.labelX258.Name = "labelX258";
            this.labelX258.Size = new System.Drawing.Size(63, 15);
            this.labelX258.TabIndex = 10000140;
            this.labelX258.Text = "شرایط تخفیف";
            // 
            // BtnDel12
            // 
            this.BtnDel12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnDel12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnDel12.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground;
            this.BtnDel12.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnDel12.Image = ((System.Drawing.Image)(resources.GetObject("BtnDel12.Image")));
            this.BtnDel12.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnDel12.Location = new System.Drawing.Point(180, 77);
            this.BtnDel12.Name = "BtnDel12";
            this.BtnDel12.Size = new System.Drawing.Size(90, 24);
            this.BtnDel12.TabIndex = 683;
            this.BtnDel12.Text = "حذف محاسبه";
            this.BtnDel12.Click += new System.EventHandler(this.BtnDel12_Click);
            // 
            // BtnMohasebe12
            // 
            this.BtnMohasebe12.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnMohasebe12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnMohasebe12.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground;
            this.BtnMohasebe12.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnMohasebe12.Image = ((System.Drawing.Image)(resources.GetObject("BtnMohasebe12.Image")));
            this.BtnMohasebe12.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnMohasebe12.Location = new System.Drawing.Point(87, 77);
            this.BtnMohasebe12.Name = "BtnMohasebe12";
            this.BtnMohasebe12.Size = new System.Drawing.Size(90, 24);
            this.BtnMohasebe12.TabIndex = 7;
            this.BtnMohasebe12.Text = "محاسبه";
            this.BtnMohasebe12.Click += new System.EventHandler(this.BtnMohasebe12_Click);
            // 
            // TDarsadAzaf
            // 
            this.TDarsadAzaf.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDarsadAzaf.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TDarsadAzaf.Border.Class = "TextBoxBorder";
            this.TDarsadAzaf.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDarsadAzaf.Location = new System.Drawing.Point(557, 53);
            this.TDarsadAzaf.MaxLength = 5;
            this.TDarsadAzaf.Name = "TDarsadAzaf";
            this.TDarsadAzaf.NoeEjbariAll = fensaro.NoeEjbariAll.Sabt;
            this.TDarsadAzaf.Size = new System.Drawing.Size(105, 20);
            this.TDarsadAzaf.TabIndex = 5;
            this.TDarsadAzaf.TypeAll = fensaro.TypeAll.String;
            this.TDarsadAzaf.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TDarsadAzaf.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TDarsadAzaf_KeyPress);
            // 
            // labelX209
            // 
            this.labelX209.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX209.AutoSize = true;
            this.labelX209.BackColor = System.Drawing.Color.Transparent;
            this.labelX209.Location = new System.Drawing.Point(684, 54);
            this.labelX209.Name = "labelX209";
            this.labelX209.Size = new System.Drawing.Size(57, 15);
            this.labelX209.TabIndex = 592;
            this.labelX209.Text = "درصد اضافی";
            // 
            // ChGAmd
            // 
            this.ChGAmd.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChGAmd.AutoSize = true;
            this.ChGAmd.BackColor = System.Drawing.Color.Transparent;
            this.ChGAmd.Location = new System.Drawing.Point(301, 56);
            this.ChGAmd.Name = "ChGAmd";
            this.ChGAmd.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChGAmd.Size = new System.Drawing.Size(65, 17);
            this.ChGAmd.TabIndex = 591;
            this.ChGAmd.Text = "غیر عمد";
            this.ChGAmd.UseVisualStyleBackColor = false;
            this.ChGAmd.Click += new System.EventHandler(this.ChGAmd_Click);
            this.ChGAmd.KeyUp += new System.Windows.Forms.KeyEventHandler(this.ChGAmd_KeyUp);
            // 
            // TOmreDarakht
            // 
            this.TOmreDarakht.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TOmreDarakht.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TOmreDarakht.Border.Class = "TextBoxBorder";
            this.TOmreDarakht.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TOmreDarakht.Location = new System.Drawing.Point(765, 53);
            this.TOmreDarakht.MaxLength = 9;
            this.TOmreDarakht.Name = "TOmreDarakht";
            this.TOmreDarakht.NoeEjbariAll = fensaro.NoeEjbariAll.Jostokhoo;
            this.TOmreDarakht.Size = new System.Drawing.Size(105, 20);
            this.TOmreDarakht.TabIndex = 4;
            this.TOmreDarakht.TypeAll = fensaro.TypeAll.Dorost;
            this.TOmreDarakht.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX211
            // 
            this.labelX211.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX211.AutoSize = true;
            this.labelX211.BackColor = System.Drawing.Color.Transparent;
            this.labelX211.Location = new System.Drawing.Point(882, 54);
            this.labelX211.Name = "labelX211";
            this.labelX211.Size = new System.Drawing.Size(49, 15);
            this.labelX211.TabIndex = 589;
            this.labelX211.Text = "عمر درخت";
            // 
            // labelX212
            // 
            this.labelX212.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX212.AutoSize = true;
            this.labelX212.BackColor = System.Drawing.Color.Transparent;
            this.labelX212.Location = new System.Drawing.Point(387, 28);
            this.labelX212.Name = "labelX212";
            this.labelX212.Size = new System.Drawing.Size(62, 15);
            this.labelX212.TabIndex = 572;
            this.labelX212.Text = "تاریخ محاسبه";
            // 
            // labelX213
            // 
            this.labelX213.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX213.AutoSize = true;
            this.labelX213.BackColor = System.Drawing.Color.Transparent;
            this.labelX213.Location = new System.Drawing.Point(898, 28);
            this.labelX213.Name = "labelX213";
            this.labelX213.Size = new System.Drawing.Size(33, 15);
            this.labelX213.TabIndex = 575;
            this.labelX213.Text = "شخص";
            // 
            // TMT12
            // 
            this.TMT12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMT12.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TMT12.Border.Class = "TextBoxBorder";
            this.TMT12.Enabled = false;
            this.TMT12.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMT12.Location = new System.Drawing.Point(368, 106);
            this.TMT12.MaxLength = 15;
            this.TMT12.Name = "TMT12";
            this.TMT12.NoeEjbariAll = fensaro.NoeEjbariAll.Sabt;
            this.TMT12.Size = new System.Drawing.Size(105, 20);
            this.TMT12.TabIndex = 11;
            this.TMT12.TypeAll = fensaro.TypeAll.Mablagh;
            this.TMT12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TMT12.WatermarkText = "مبلغ";
            // 
            // TDT12
            // 
            this.TDT12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDT12.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TDT12.Border.Class = "TextBoxBorder";
            this.TDT12.Enabled = false;
            this.TDT12.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDT12.Location = new System.Drawing.Point(472, 106);
            this.TDT12.MaxLength = 5;
            this.TDT12.Name = "TDT12";
            this.TDT12.NoeEjbariAll = fensaro.NoeEjbariAll.Sabt;
            this.TDT12.Size = new System.Drawing.Size(42, 20);
            this.TDT12.TabIndex = 10;
            this.TDT12.TypeAll = fensaro.TypeAll.String;
            this.TDT12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TDT12.WatermarkText = "درصد";
            // 
            // labelX215
            // 
            this.labelX215.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX215.AutoSize = true;
            this.labelX215.BackColor = System.Drawing.Color.Transparent;
            this.labelX215.Location = new System.Drawing.Point(276, 107);
            this.labelX215.Name = "labelX215";
            this.labelX215.Size = new System.Drawing.Size(84, 15);
            this.labelX215.TabIndex = 586;
            this.labelX215.Text = "مبلغ پس از تخفیف";
            // 
            // TMabkol12
            // 
            this.TMabkol12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabkol12.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TMabkol12.Border.Class = "TextBoxBorder";
            this.TMabkol12.Enabled = false;
            this.TMabkol12.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabkol12.Location = new System.Drawing.Point(87, 105);
            this.TMabkol12.MaxLength = 15;
            this.TMabkol12.Name = "TMabkol12";
            this.TMabkol12.NoeEjbariAll = fensaro.NoeEjbariAll.Sabt;
            this.TMabkol12.Size = new System.Drawing.Size(182, 20);
            this.TMabkol12.TabIndex = 12;
            this.TMabkol12.TypeAll = fensaro.TypeAll.Mablagh;
            this.TMabkol12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX216
            // 
            this.labelX216.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX216.AutoSize = true;
            this.labelX216.BackColor = System.Drawing.Color.Transparent;
            this.labelX216.Location = new System.Drawing.Point(520, 107);
            this.labelX216.Name = "labelX216";
            this.labelX216.Size = new System.Drawing.Size(32, 15);
            this.labelX216.TabIndex = 584;
            this.labelX216.Text = "تخفیف";
            // 
            // TMabAvarez12
            // 
            this.TMabAvarez12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabAvarez12.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TMabAvarez12.Border.Class = "TextBoxBorder";
            this.TMabAvarez12.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabAvarez12.Location = new System.Drawing.Point(765, 105);
            this.TMabAvarez12.MaxLength = 15;
            this.TMabAvarez12.Name = "TMabAvarez12";
            this.TMabAvarez12.NoeEjbariAll = fensaro.NoeEjbariAll.Sabt;
            this.TMabAvarez12.Size = new System.Drawing.Size(105, 20);
            this.TMabAvarez12.TabIndex = 8;
            this.TMabAvarez12.TypeAll = fensaro.TypeAll.Mablagh;
            this.TMabAvarez12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TMabAvarez12.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMabAvarez12_KeyUp);
            // 
            // labelX217
            // 
            this.labelX217.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX217.AutoSize = true;
            this.labelX217.BackColor = System.Drawing.Color.Transparent;
            this.labelX217.Location = new System.Drawing.Point(876, 107);
            this.labelX217.Name = "labelX217";
            this.labelX217.Size = new System.Drawing.Size(55, 15);
            this.labelX217.TabIndex = 582;
            this.labelX217.Text = "مبلغ عوارض";
            // 
            // labelX218
            // 
            this.labelX218.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX218.AutoSize = true;
            this.labelX218.BackColor = System.Drawing.Color.Transparent;
            this.labelX218.Location = new System.Drawing.Point(907, 131);
            this.labelX218.Name = "labelX218";
            this.labelX218.Size = new System.Drawing.Size(24, 15);
            this.labelX218.TabIndex = 581;
            this.labelX218.Text = "شرح";
            // 
            // TSharh12
            // 
            this.TSharh12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh12.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TSharh12.Border.Class = "TextBoxBorder";
            this.TSharh12.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharh12.Location = new System.Drawing.Point(87, 131);
            this.TSharh12.MaxLength = 150;
            this.TSharh12.Name = "TSharh12";
            this.TSharh12.NoeEjbariAll = fensaro.NoeEjbariAll.Sabt;
            this.TSharh12.Size = new System.Drawing.Size(783, 20);
            this.TSharh12.TabIndex = 13;
            this.TSharh12.TypeAll = fensaro.TypeAll.String;
            this.TSharh12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX219
            // 
            this.labelX219.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX219.AutoSize = true;
            this.labelX219.BackColor = System.Drawing.Color.Transparent;
            this.labelX219.Location = new System.Drawing.Point(185, 28);
            this.labelX219.Name = "labelX219";
            this.labelX219.Size = new System.Drawing.Size(50, 15);
            this.labelX219.TabIndex = 579;
            this.labelX219.Text = "تاریخ اعتبار";
            // 
            // MohatPay12
            // 
            this.MohatPay12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MohatPay12.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.MohatPay12.Border.Class = "TextBoxBorder";
            this.MohatPay12.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.MohatPay12.Location = new System.Drawing.Point(87, 27);
            this.MohatPay12.MaxLength = 15;
            this.MohatPay12.Name = "MohatPay12";
            this.MohatPay12.NoeEjbariAll = fensaro.NoeEjbariAll.Jostokhoo;
            this.MohatPay12.Size = new System.Drawing.Size(92, 20);
            this.MohatPay12.TabIndex = 3;
            this.MohatPay12.TypeAll = fensaro.TypeAll.Tarikh;
            this.MohatPay12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // TNameShakhash12
            // 
            this.TNameShakhash12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameShakhash12.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TNameShakhash12.Border.Class = "TextBoxBorder";
            this.TNameShakhash12.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TNameShakhash12.Location = new System.Drawing.Point(557, 27);
            this.TNameShakhash12.MaxLength = 150;
            this.TNameShakhash12.Name = "TNameShakhash12";
            this.TNameShakhash12.NoeEjbariAll = fensaro.NoeEjbariAll.Jostokhoo;
            this.TNameShakhash12.ReadOnly = true;
            this.TNameShakhash12.Size = new System.Drawing.Size(313, 20);
            this.TNameShakhash12.TabIndex = 1;
            this.TNameShakhash12.TypeAll = fensaro.TypeAll.String;
            this.TNameShakhash12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TNameShakhash12.WatermarkText = "انتخاب با F1";
            // 
            // ChSaken12
            // 
            this.ChSaken12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken12.AutoSize = true;
            this.ChSaken12.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken12.Location = new System.Drawing.Point(778, 79);
            this.ChSaken12.Name = "ChSaken12";
            this.ChSaken12.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChSaken12.Size = new System.Drawing.Size(97, 17);
            this.ChSaken12.TabIndex = 6;
            this.ChSaken12.Text = "محاسبه دستی";
            this.ChSaken12.UseVisualStyleBackColor = false;
            // 
            // TDate12
            // 
            this.TDate12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate12.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TDate12.Border.Class = "TextBoxBorder";
            this.TDate12.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDate12.Location = new System.Drawing.Point(267, 27);
            this.TDate12.MaxLength = 15;
            this.TDate12.Name = "TDate12";
            this.TDate12.NoeEjbariAll = fensaro.NoeEjbariAll.Jostokhoo;
            this.TDate12.Size = new System.Drawing.Size(92, 20);
            this.TDate12.TabIndex = 2;
            this.TDate12.TypeAll = fensaro.TypeAll.Tarikh;
            this.TDate12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // TId12
            // 
            this.TId12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId12.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TId12.Border.Class = "TextBoxBorder";
            this.TId12.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TId12.Location = new System.Drawing.Point(11, 39);
            this.TId12.MaxLength = 9;
            this.TId12.Name = "TId12";
            this.TId12.NoeEjbariAll = fensaro.NoeEjbariAll.Sabt;
            this.TId12.ShortcutsEnabled = false;
            this.TId12.Size = new System.Drawing.Size(30, 20);
            this.TId12.TabIndex = 0;
            this.TId12.TypeAll = fensaro.TypeAll.Dorost;
            this.TId12.Visible = false;
            this.TId12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TId12.TextChanged += new System.EventHandler(this.TId12_TextChanged);
            // 
            // tabItem26
            // 
            this.tabItem26.AttachedControl = this.tabControlPanel26;
            this.tabItem26.Name = "tabItem26";
            this.tabItem26.Text = "مشخصات ";
            // 
            // Dg12
            // 
            this.Dg12.AlternatingColors = true;
            this.Dg12.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.Dg12.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg12_DesignTimeLayout.LayoutString = resources.GetString("Dg12_DesignTimeLayout.LayoutString");
            this.Dg12.DesignTimeLayout = Dg12_DesignTimeLayout;
            this.Dg12.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg12.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg12.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg12.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg12.GroupByBoxVisible = false;
            this.Dg12.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg12.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg12.Location = new System.Drawing.Point(1, 0);
            this.Dg12.Name = "Dg12";
            this.Dg12.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg12.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg12.ScrollBarWidth = 17;
            this.Dg12.Size = new System.Drawing.Size(1018, 388);
            this.Dg12.TabIndex = 202;
            this.Dg12.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // tabItem25
            // 
            this.tabItem25.AttachedControl = this.tabControlPanel25;
            this.tabItem25.Name = "tabItem25";
            this.tabItem25.Text = "عوارض قطع درختان معابر روستا";
            // 
            // tabControlPanel35
            // 
            this.tabControlPanel35.Controls.Add(this.Dg19);
            this.tabControlPanel35.Controls.Add(this.tabControl19);
            this.tabControlPanel35.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel35.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel35.Name = "tabControlPanel35";
            this.tabControlPanel35.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel35.Size = new System.Drawing.Size(1020, 599);
            // 
            // 
            // 
            this.tabControlPanel35.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel35.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel35.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel35.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel35.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom | DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right;
            this.tabControlPanel35.Style.GradientAngle = 90;
            this.tabControlPanel35.TabIndex = 20;
            this.tabControlPanel35.TabItem = this.tabItem35;
            // 
            // Dg19
            // 
            this.Dg19.AlternatingColors = true;
            this.Dg19.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.Dg19.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg19_DesignTimeLayout.LayoutString = resources.GetString("Dg19_DesignTimeLayout.LayoutString");
            this.Dg19.DesignTimeLayout = Dg19_DesignTimeLayout;
            this.Dg19.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg19.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg19.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg19.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg19.GroupByBoxVisible = false;
            this.Dg19.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg19.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg19.Location = new System.Drawing.Point(5, 0);
            this.Dg19.Name = "Dg19";
            this.Dg19.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg19.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg19.ScrollBarWidth = 17;
            this.Dg19.Size = new System.Drawing.Size(1012, 398);
            this.Dg19.TabIndex = 209;
            this.Dg19.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // tabControl19
            // 
            this.tabControl19.BackColor = System.Drawing.Color.Transparent;
            this.tabControl19.CanReorderTabs = true;
            this.tabControl19.Controls.Add(this.tabControlPanel37);
            this.tabControl19.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl19.Location = new System.Drawing.Point(1, 397);
            this.tabControl19.Name = "tabControl19";
            this.tabControl19.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl19.SelectedTabIndex = 0;
            this.tabControl19.Size = new System.Drawing.Size(1018, 201);
            this.tabControl19.TabIndex = 193;
            this.tabControl19.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl19.Tabs.Add(this.tabItem37);
            this.tabControl19.TabsVisible = false;
            this.tabControl19.Text = "مشخصات مکان خصوصی";
            // 
            // tabControlPanel37
            // 
            this.tabControlPanel37.Controls.Add(this.labelX328);
            this.tabControlPanel37.Controls.Add(this.comboTakhfif19);
            this.tabControlPanel37.Controls.Add(this.labelX200);
            this.tabControlPanel37.Controls.Add(this.TId19);
            this.tabControlPanel37.Controls.Add(this.TNameShakhash19);
            this.tabControlPanel37.Controls.Add(this.labelX286);
            this.tabControlPanel37.Controls.Add(this.Co1_19);
            this.tabControlPanel37.Controls.Add(this.labelX284);
            this.tabControlPanel37.Controls.Add(this.TMetrMorabe);
            this.tabControlPanel37.Controls.Add(this.labelX285);
            this.tabControlPanel37.Controls.Add(this.labelX287);
            this.tabControlPanel37.Controls.Add(this.TMT19);
            this.tabControlPanel37.Controls.Add(this.TDT19);
            this.tabControlPanel37.Controls.Add(this.labelX289);
            this.tabControlPanel37.Controls.Add(this.TMabkol19);
            this.tabControlPanel37.Controls.Add(this.labelX290);
            this.tabControlPanel37.Controls.Add(this.TMabAvarez19);
            this.tabControlPanel37.Controls.Add(this.labelX291);
            this.tabControlPanel37.Controls.Add(this.labelX292);
            this.tabControlPanel37.Controls.Add(this.TSharh19);
            this.tabControlPanel37.Controls.Add(this.labelX293);
            this.tabControlPanel37.Controls.Add(this.MohatPay19);
            this.tabControlPanel37.Controls.Add(this.ChSaken19);
            this.tabControlPanel37.Controls.Add(this.TDate19);
            this.tabControlPanel37.Controls.Add(this.BtnDel19);
            this.tabControlPanel37.Controls.Add(this.BtnMohasebe19);
            this.tabControlPanel37.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel37.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel37.Name = "tabControlPanel37";
            this.tabControlPanel37.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel37.Size = new System.Drawing.Size(1018, 175);
            // 
            // 
            // 
            this.tabControlPanel37.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel37.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel37.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel37.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel37.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom | DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right;
            this.tabControlPanel37.Style.GradientAngle = 90;
            this.tabControlPanel37.TabIndex = 1;
            this.tabControlPanel37.TabItem = this.tabItem37;
            // 
            // labelX328
            // 
            this.labelX328.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX328.AutoSize = true;
            this.labelX328.BackColor = System.Drawing.Color.Transparent;
            this.labelX328.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.labelX328.ForeColor = System.Drawing.Color.Red;
            this.labelX328.Location = new System.Drawing.Point(869, 53);
            this.labelX328.Name = "labelX328";
            this.labelX328.Size = new System.Drawing.Size(10, 19);
            this.labelX328.TabIndex = 10000141;
            this.labelX328.Text = "*";
            // 
            // comboTakhfif19
            // 
            this.comboTakhfif19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboTakhfif19.DisplayMember = "Text";
            this.comboTakhfif19.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboTakhfif19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboTakhfif19.FormattingEnabled = true;
            this.comboTakhfif19.ItemHeight = 14;
            this.comboTakhfif19.Items.AddRange(new object[] {
            this.comboItem170,
            this.comboItem171,
            this.comboItem172,
            this.comboItem173});
            this.comboTakhfif19.Location = new System.Drawing.Point(561, 104);
            this.comboTakhfif19.Name = "comboTakhfif19";
            this.comboTakhfif19.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboTakhfif19.Size = new System.Drawing.Size(125, 20);
            this.comboTakhfif19.TabIndex = 9;
            this.comboTakhfif19.SelectedIndexChanged += new System.EventHandler(this.comboTakhfif19_SelectedIndexChanged);
            // 
            // comboItem170
            // 
            this.comboItem170.Text = "افراد بهزیستی";
            this.comboItem170.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem170.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem171
            // 
            this.comboItem171.Text = "کمیته امداد";
            this.comboItem171.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem171.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem172
            // 
            this.comboItem172.Text = "مجوز شورا";
            this.comboItem172.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem172.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem173
            // 
            this.comboItem173.Text = "ندارد";
            this.comboItem173.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem173.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX200
            // 
            this.labelX200.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX200.AutoSize = true;
            this.labelX200.BackColor = System.Drawing.Color.Transparent;
            this.labelX200.Location = new System.Drawing.Point(687, 107);
            this.labelX200.Name = "labelX200";
            this.labelX200.Size = new System.Drawing.Size(63, 15);
            this.labelX200.TabIndex = 10000140;
            this.labelX200.Text = "شرایط تخفیف";
            // 
            // TId19
            // 
            this.TId19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId19.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TId19.Border.Class = "TextBoxBorder";
            this.TId19.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TId19.Location = new System.Drawing.Point(7, 48);
            this.TId19.MaxLength = 9;
            this.TId19.Name = "TId19";
            this.TId19.NoeEjbariAll = fensaro.NoeEjbariAll.Sabt;
            this.TId19.ShortcutsEnabled = false;
            this.TId19.Size = new System.Drawing.Size(30, 20);
            this.TId19.TabIndex = 715;
            this.TId19.TypeAll = fensaro.TypeAll.Dorost;
            this.TId19.Visible = false;
            this.TId19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TId19.TextChanged += new System.EventHandler(this.TId19_TextChanged);
            // 
            // TNameShakhash19
            // 
            this.TNameShakhash19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameShakhash19.BackColor = System.Drawing.Color.LemonChiffon;
            // 
            // 
            // 
            this.TNameShakhash19.Border.Class = "TextBoxBorder";
            this.TNameShakhash19.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TNameShakhash19.Location = new System.Drawing.Point(559, 25);
            this.TNameShakhash19.MaxLength = 150;
            this.TNameShakhash19.Name = "TNameShakhash19";
            this.TNameShakhash19.NoeEjbariAll = fensaro.NoeEjbariAll.Jostokhoo;
            this.TNameShakhash19.ReadOnly = true;
            this.TNameShakhash19.Size = new System.Drawing.Size(307, 20);
            this.TNameShakhash19.TabIndex = 1;
            this.TNameShakhash19.TypeAll = fensaro.TypeAll.String;
            this.TNameShakhash19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TNameShakhash19.WatermarkText = "انتخاب با F1";
            // 
            // labelX286
            // 
            this.labelX286.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX286.AutoSize = true;
            this.labelX286.BackColor = System.Drawing.Color.Transparent;
            this.labelX286.Location = new System.Drawing.Point(877, 56);
            this.labelX286.Name = "labelX286";
            this.labelX286.Size = new System.Drawing.Size(49, 15);
            this.labelX286.TabIndex = 711;
            this.labelX286.Text = "نوع حفاری";
            // 
            // Co1_19
            // 
            this.Co1_19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Co1_19.DisplayMember = "Text";
            this.Co1_19.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.Co1_19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.Co1_19.FormattingEnabled = true;
            this.Co1_19.ItemHeight = 14;
            this.Co1_19.Items.AddRange(new object[] {
            this.comboItem20,
            this.comboItem21,
            this.comboItem22,
            this.comboItem23,
            this.comboItem27});
            this.Co1_19.Location = new System.Drawing.Point(559, 53);
            this.Co1_19.Name = "Co1_19";
            this.Co1_19.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Co1_19.Size = new System.Drawing.Size(308, 20);
            this.Co1_19.TabIndex = 4;
            this.Co1_19.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co1_19_KeyDown);
            // 
            // comboItem20
            // 
            this.comboItem20.Text = "ترمیم ناشی از حفاری آسفالت";
            this.comboItem20.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem20.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem21
            // 
            this.comboItem21.Text = "ترمیم مسیر بتنی";
            this.comboItem21.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem21.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem22
            // 
            this.comboItem22.Text = "ترمیم موزاییک و سنگ فرش";
            this.comboItem22.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem22.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem23
            // 
            this.comboItem23.Text = "ترمیم خاکی";
            this.comboItem23.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem23.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem27
            // 
            this.comboItem27.Text = "ترمیم ناشی از حفاری با هر عنوان مرتبط با ادرات";
            this.comboItem27.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem27.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX284
            // 
            this.labelX284.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX284.AutoSize = true;
            this.labelX284.BackColor = System.Drawing.Color.Transparent;
            this.labelX284.Location = new System.Drawing.Point(193, 53);
            this.labelX284.Name = "labelX284";
            this.labelX284.Size = new System.Drawing.Size(39, 15);
            this.labelX284.TabIndex = 709;
            this.labelX284.Text = "متر مربع";
            // 
            // TMetrMorabe
            // 
            this.TMetrMorabe.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMetrMorabe.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TMetrMorabe.Border.Class = "TextBoxBorder";
            this.TMetrMorabe.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMetrMorabe.Location = new System.Drawing.Point(84, 51);
            this.TMetrMorabe.MaxLength = 150;
            this.TMetrMorabe.Name = "TMetrMorabe";
            this.TMetrMorabe.NoeEjbariAll = fensaro.NoeEjbariAll.Sabt;
            this.TMetrMorabe.Size = new System.Drawing.Size(92, 20);
            this.TMetrMorabe.TabIndex = 5;
            this.TMetrMorabe.TypeAll = fensaro.TypeAll.String;
            this.TMetrMorabe.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX285
            // 
            this.labelX285.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX285.AutoSize = true;
            this.labelX285.BackColor = System.Drawing.Color.Transparent;
            this.labelX285.Location = new System.Drawing.Point(893, 29);
            this.labelX285.Name = "labelX285";
            this.labelX285.Size = new System.Drawing.Size(33, 15);
            this.labelX285.TabIndex = 707;
            this.labelX285.Text = "شخص";
            // 
            // labelX287
            // 
            this.labelX287.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX287.AutoSize = true;
            this.labelX287.BackColor = System.Drawing.Color.Transparent;
            this.labelX287.Location = new System.Drawing.Point(381, 26);
            this.labelX287.Name = "labelX287";
            this.labelX287.Size = new System.Drawing.Size(62, 15);
            this.labelX287.TabIndex = 691;
            this.labelX287.Text = "تاریخ محاسبه";
            // 
            // TMT19
            // 
            this.TMT19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMT19.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TMT19.Border.Class = "TextBoxBorder";
            this.TMT19.Enabled = false;
            this.TMT19.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMT19.Location = new System.Drawing.Point(366, 104);
            this.TMT19.MaxLength = 150;
            this.TMT19.Name = "TMT19";
            this.TMT19.NoeEjbariAll = fensaro.NoeEjbariAll.Sabt;
            this.TMT19.Size = new System.Drawing.Size(105, 20);
            this.TMT19.TabIndex = 11;
            this.TMT19.TypeAll = fensaro.TypeAll.Mablagh;
            this.TMT19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TMT19.WatermarkText = "مبلغ";
            // 
            // TDT19
            // 
            this.TDT19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDT19.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TDT19.Border.Class = "TextBoxBorder";
            this.TDT19.Enabled = false;
            this.TDT19.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDT19.Location = new System.Drawing.Point(470, 104);
            this.TDT19.MaxLength = 150;
            this.TDT19.Name = "TDT19";
            this.TDT19.NoeEjbariAll = fensaro.NoeEjbariAll.Sabt;
            this.TDT19.Size = new System.Drawing.Size(42, 20);
            this.TDT19.TabIndex = 10;
            this.TDT19.TypeAll = fensaro.TypeAll.String;
            this.TDT19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            this.TDT19.WatermarkText = "درصد";
            // 
            // labelX289
            // 
            this.labelX289.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX289.AutoSize = true;
            this.labelX289.BackColor = System.Drawing.Color.Transparent;
            this.labelX289.Location = new System.Drawing.Point(273, 107);
            this.labelX289.Name = "labelX289";
            this.labelX289.Size = new System.Drawing.Size(84, 15);
            this.labelX289.TabIndex = 703;
            this.labelX289.Text = "مبلغ پس از تخفیف";
            // 
            // TMabkol19
            // 
            this.TMabkol19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabkol19.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TMabkol19.Border.Class = "TextBoxBorder";
            this.TMabkol19.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabkol19.Location = new System.Drawing.Point(84, 104);
            this.TMabkol19.MaxLength = 150;
            this.TMabkol19.Name = "TMabkol19";
            this.TMabkol19.NoeEjbariAll = fensaro.NoeEjbariAll.Sabt;
            this.TMabkol19.Size = new System.Drawing.Size(181, 20);
            this.TMabkol19.TabIndex = 702;
            this.TMabkol19.TypeAll = fensaro.TypeAll.Mablagh;
            this.TMabkol19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocused;
            // 
            // labelX290
            // 
            this.labelX290.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX290.AutoSize = true;
            this.labelX290.BackColor = System.Drawing.Color.Transparent;
            this.labelX290.Location = new System.Drawing.Point(511, 106);
            this.labelX290.Name = "labelX290";
            this.labelX290.Size = new System.Drawing.Size(32, 15);
            this.labelX290.TabIndex = 701;
            this.labelX290.Text = "تخفیف";
            // 
            // TMabAvarez19
            // 
            this.TMabAvarez19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabAvarez19.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.TMabAvarez19.Border.Class = "TextBoxBorder";
            this.TMabAvarez19.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabAvarez19.Location = new System.Drawing.Point(762, 104);
            this.TMabAvarez19.MaxLength = 150;
            this.TMabAvarez19.Name = "TMabAvarez19";
            this.TMabAvarez19.NoeEjbariAll = fensaro.NoeEjbariAll.Sabt;
        }

        #endregion
    }
}
