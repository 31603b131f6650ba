/*
 * Lays out several form tabs, each pairing a grid with an editing panel.
 */
namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1
    {
        private void InitializeComponentPart3()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Am_Arse_Darsad1));
            Janus.Windows.GridEX.GridEXLayout DgJT_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout DgGateD_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout DgTafkikArse_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout DgHaf_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();

            this.TSharhVn.TypeAll = fensaro.TypeAll.Rtl;
            this.TSharhVn.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharhVn.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);

            this.labelX57.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX57.AutoSize = true;
            this.labelX57.BackColor = System.Drawing.Color.Transparent;
            this.labelX57.Location = new System.Drawing.Point(900, 90);
            this.labelX57.Name = "labelX57";
            this.labelX57.Size = new System.Drawing.Size(24, 15);
            this.labelX57.TabIndex = 314;
            this.labelX57.Text = "شرح";

            this.TIdVn.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdVn.BackColor = System.Drawing.Color.White;
            this.TIdVn.Border.Class = "TextBoxBorder";
            this.TIdVn.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdVn.Location = new System.Drawing.Point(974, 4);
            this.TIdVn.MaxLength = 10;
            this.TIdVn.Name = "TIdVn";
            this.TIdVn.NoeEjbariAll = fensaro.NoeEjbariAll.Add;
            this.TIdVn.Size = new System.Drawing.Size(48, 20);
            this.TIdVn.TabIndex = 271;
            this.TIdVn.TypeAll = fensaro.TypeAll.Numeric;
            this.TIdVn.Visible = false;
            this.TIdVn.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdVn.TextChanged += new System.EventHandler(this.TIdVn_TextChanged);

            this.tabItem21.AttachedControl = this.tabControlPanel23;
            this.tabItem21.Name = "tabItem21";
            this.tabItem21.Text = "ضرایب";

            this.DgJT.AlternatingColors = true;
            this.DgJT.BackColor = System.Drawing.Color.WhiteSmoke;
            DgJT_DesignTimeLayout.LayoutString = resources.GetString("DgJT_DesignTimeLayout.LayoutString");
            this.DgJT.DesignTimeLayout = DgJT_DesignTimeLayout;
            this.DgJT.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgJT.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgJT.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgJT.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgJT.GroupByBoxVisible = false;
            this.DgJT.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgJT.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgJT.Location = new System.Drawing.Point(1, 1);
            this.DgJT.Name = "DgJT";
            this.DgJT.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgJT.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgJT.ScrollBarWidth = 17;
            this.DgJT.Size = new System.Drawing.Size(1026, 625);
            this.DgJT.TabIndex = 325;
            this.DgJT.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgJT.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgJT_MouseUp);
            this.DgJT.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgJT_KeyUp);

            this.tabItem19.AttachedControl = this.tabControlPanel20;
            this.tabItem19.Name = "tabItem19";
            this.tabItem19.Text = "جریمه تخلیه نخاله";
            this.tabItem19.Visible = false;

            this.tabControlPanel24.Controls.Add(this.tabControl13);
            this.tabControlPanel24.Controls.Add(this.DgGateD);
            this.tabControlPanel24.Controls.Add(this.labelX68);
            this.tabControlPanel24.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel24.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel24.Name = "tabControlPanel24";
            this.tabControlPanel24.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel24.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel24.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel24.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel24.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel24.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel24.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel24.Style.GradientAngle = 90;
            this.tabControlPanel24.TabIndex = 10;
            this.tabControlPanel24.TabItem = this.tabItem22;

            // tabControl13
            this.tabControl13.CanReorderTabs = false;
            this.tabControl13.CloseButtonOnTabsAlwaysDisplayed = false;
            this.tabControl13.Controls.Add(this.tabControlPanel29);
            this.tabControl13.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl13.Location = new System.Drawing.Point(1, 458);
            this.tabControl13.Name = "tabControl13";
            this.tabControl13.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl13.SelectedTabIndex = 0;
            this.tabControl13.Size = new System.Drawing.Size(1026, 168);
            this.tabControl13.TabIndex = 331;
            this.tabControl13.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl13.Tabs.Add(this.tabItem27);
            this.tabControl13.TabsVisible = false;
            this.tabControl13.Text = "tabControl13";

            // tabControlPanel29
            this.tabControlPanel29.Controls.Add(this.TMabJarime);
            this.tabControlPanel29.Controls.Add(this.labelX65);
            this.tabControlPanel29.Controls.Add(this.TDateTaA1);
            this.tabControlPanel29.Controls.Add(this.labelX66);
            this.tabControlPanel29.Controls.Add(this.labelX67);
            this.tabControlPanel29.Controls.Add(this.TDateAsA1);
            this.tabControlPanel29.Controls.Add(this.TMOhitBTa);
            this.tabControlPanel29.Controls.Add(this.labelX69);
            this.tabControlPanel29.Controls.Add(this.TMOhitBAs);
            this.tabControlPanel29.Controls.Add(this.labelX70);
            this.tabControlPanel29.Controls.Add(this.TSharhGderakht);
            this.tabControlPanel29.Controls.Add(this.labelX71);
            this.tabControlPanel29.Controls.Add(this.TMabAsle);
            this.tabControlPanel29.Controls.Add(this.labelX72);
            this.tabControlPanel29.Controls.Add(this.TIdGDr);
            this.tabControlPanel29.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel29.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel29.Name = "tabControlPanel29";
            this.tabControlPanel29.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel29.Size = new System.Drawing.Size(1026, 142);
            this.tabControlPanel29.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel29.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel29.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel29.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel29.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel29.Style.GradientAngle = 90;
            this.tabControlPanel29.TabIndex = 1;
            this.tabControlPanel29.TabItem = this.tabItem27;

            this.TMabJarime.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabJarime.BackColor = System.Drawing.Color.White;
            this.TMabJarime.Border.Class = "TextBoxBorder";
            this.TMabJarime.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabJarime.Location = new System.Drawing.Point(197, 61);
            this.TMabJarime.MaxLength = 18;
            this.TMabJarime.Name = "TMabJarime";
            this.TMabJarime.NoeEjbariAll = fensaro.NoeEjbariAll.Add;
            this.TMabJarime.Size = new System.Drawing.Size(154, 20);
            this.TMabJarime.TabIndex = 331;
            this.TMabJarime.TypeAll = fensaro.TypeAll.Floating;
            this.TMabJarime.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;

            this.labelX65.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX65.AutoSize = true;
            this.labelX65.BackColor = System.Drawing.Color.Transparent;
            this.labelX65.Location = new System.Drawing.Point(361, 62);
            this.labelX65.Name = "labelX65";
            this.labelX65.Size = new System.Drawing.Size(142, 15);
            this.labelX65.TabIndex = 330;
            this.labelX65.Text = "مبلغ جریمه بدون مجوز  هر اصله";

            this.TDateTaA1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateTaA1.BackColor = System.Drawing.Color.White;
            this.TDateTaA1.Border.Class = "TextBoxBorder";
            this.TDateTaA1.Enabled = false;
            this.TDateTaA1.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateTaA1.Location = new System.Drawing.Point(522, 34);
            this.TDateTaA1.MaxLength = 10;
            this.TDateTaA1.Name = "TDateTaA1";
            this.TDateTaA1.NoeEjbariAll = fensaro.NoeEjbariAll.Add;
            this.TDateTaA1.Size = new System.Drawing.Size(78, 20);
            this.TDateTaA1.TabIndex = 327;
            this.TDateTaA1.TypeAll = fensaro.TypeAll.Telephone;
            this.TDateTaA1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;

            this.labelX66.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX66.AutoSize = true;
            this.labelX66.BackColor = System.Drawing.Color.Transparent;
            this.labelX66.Location = new System.Drawing.Point(606, 34);
            this.labelX66.Name = "labelX66";
            this.labelX66.Size = new System.Drawing.Size(52, 15);
            this.labelX66.TabIndex = 328;
            this.labelX66.Text = "تاریخ اجرا تا";

            this.labelX67.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX67.AutoSize = true;
            this.labelX67.BackColor = System.Drawing.Color.Transparent;
            this.labelX67.Location = new System.Drawing.Point(776, 34);
            this.labelX67.Name = "labelX67";
            this.labelX67.Size = new System.Drawing.Size(53, 15);
            this.labelX67.TabIndex = 327;
            this.labelX67.Text = "تاریخ اجرا از";

            this.TDateAsA1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateAsA1.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDateAsA1.Border.Class = "TextBoxBorder";
            this.TDateAsA1.Enabled = false;
            this.TDateAsA1.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateAsA1.Location = new System.Drawing.Point(684, 34);
            this.TDateAsA1.MaxLength = 10;
            this.TDateAsA1.Name = "TDateAsA1";
            this.TDateAsA1.NoeEjbariAll = fensaro.NoeEjbariAll.Miness;
            this.TDateAsA1.Size = new System.Drawing.Size(78, 20);
            this.TDateAsA1.TabIndex = 326;
            this.TDateAsA1.TypeAll = fensaro.TypeAll.Telephone;
            this.TDateAsA1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;

            this.TMOhitBTa.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMOhitBTa.BackColor = System.Drawing.Color.LemonChiffon;
            this.TMOhitBTa.Border.Class = "TextBoxBorder";
            this.TMOhitBTa.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMOhitBTa.Location = new System.Drawing.Point(197, 34);
            this.TMOhitBTa.MaxLength = 6;
            this.TMOhitBTa.Name = "TMOhitBTa";
            this.TMOhitBTa.NoeEjbariAll = fensaro.NoeEjbariAll.Miness;
            this.TMOhitBTa.Size = new System.Drawing.Size(63, 20);
            this.TMOhitBTa.TabIndex = 329;
            this.TMOhitBTa.TypeAll = fensaro.TypeAll.Numeric;
            this.TMOhitBTa.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;

            this.labelX69.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX69.AutoSize = true;
            this.labelX69.BackColor = System.Drawing.Color.Transparent;
            this.labelX69.Location = new System.Drawing.Point(266, 34);
            this.labelX69.Name = "labelX69";
            this.labelX69.Size = new System.Drawing.Size(9, 15);
            this.labelX69.TabIndex = 324;
            this.labelX69.Text = "تا";

            this.TMOhitBAs.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMOhitBAs.BackColor = System.Drawing.Color.LemonChiffon;
            this.TMOhitBAs.Border.Class = "TextBoxBorder";
            this.TMOhitBAs.Enabled = false;
            this.TMOhitBAs.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMOhitBAs.Location = new System.Drawing.Point(288, 34);
            this.TMOhitBAs.MaxLength = 6;
            this.TMOhitBAs.Name = "TMOhitBAs";
            this.TMOhitBAs.NoeEjbariAll = fensaro.NoeEjbariAll.Miness;
            this.TMOhitBAs.Size = new System.Drawing.Size(63, 20);
            this.TMOhitBAs.TabIndex = 328;
            this.TMOhitBAs.TypeAll = fensaro.TypeAll.Ltr;
            this.TMOhitBAs.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;

            this.labelX70.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX70.AutoSize = true;
            this.labelX70.BackColor = System.Drawing.Color.Transparent;
            this.labelX70.Location = new System.Drawing.Point(360, 34);
            this.labelX70.Name = "labelX70";
            this.labelX70.Size = new System.Drawing.Size(143, 15);
            this.labelX70.TabIndex = 322;
            this.labelX70.Text = "محیط بن درخت به سانتی متر از";

            this.TSharhGderakht.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhGderakht.BackColor = System.Drawing.Color.White;
            this.TSharhGderakht.Border.Class = "TextBoxBorder";
            this.TSharhGderakht.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharhGderakht.Location = new System.Drawing.Point(197, 88);
            this.TSharhGderakht.MaxLength = 150;
            this.TSharhGderakht.Name = "TSharhGderakht";
            this.TSharhGderakht.NoeEjbariAll = fensaro.NoeEjbariAll.Add;
            this.TSharhGderakht.Size = new System.Drawing.Size(565, 20);
            this.TSharhGderakht.TabIndex = 332;
            this.TSharhGderakht.TypeAll = fensaro.TypeAll.Rtl;
            this.TSharhGderakht.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharhGderakht.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);

            this.labelX71.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX71.AutoSize = true;
            this.labelX71.BackColor = System.Drawing.Color.Transparent;
            this.labelX71.Location = new System.Drawing.Point(805, 88);
            this.labelX71.Name = "labelX71";
            this.labelX71.Size = new System.Drawing.Size(24, 15);
            this.labelX71.TabIndex = 320;
            this.labelX71.Text = "شرح";

            this.TMabAsle.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabAsle.BackColor = System.Drawing.Color.LemonChiffon;
            this.TMabAsle.Border.Class = "TextBoxBorder";
            this.TMabAsle.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabAsle.Location = new System.Drawing.Point(522, 61);
            this.TMabAsle.MaxLength = 18;
            this.TMabAsle.Name = "TMabAsle";
            this.TMabAsle.NoeEjbariAll = fensaro.NoeEjbariAll.Miness;
            this.TMabAsle.Size = new System.Drawing.Size(240, 20);
            this.TMabAsle.TabIndex = 330;
            this.TMabAsle.TypeAll = fensaro.TypeAll.Floating;
            this.TMabAsle.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;

            this.labelX72.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX72.AutoSize = true;
            this.labelX72.BackColor = System.Drawing.Color.Transparent;
            this.labelX72.Location = new System.Drawing.Point(768, 61);
            this.labelX72.Name = "labelX72";
            this.labelX72.Size = new System.Drawing.Size(60, 15);
            this.labelX72.TabIndex = 318;
            this.labelX72.Text = "مبلغ هر اصله";

            this.TIdGDr.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdGDr.BackColor = System.Drawing.Color.White;
            this.TIdGDr.Border.Class = "TextBoxBorder";
            this.TIdGDr.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdGDr.Location = new System.Drawing.Point(974, 4);
            this.TIdGDr.MaxLength = 10;
            this.TIdGDr.Name = "TIdGDr";
            this.TIdGDr.NoeEjbariAll = fensaro.NoeEjbariAll.Add;
            this.TIdGDr.Size = new System.Drawing.Size(48, 20);
            this.TIdGDr.TabIndex = 271;
            this.TIdGDr.TypeAll = fensaro.TypeAll.Numeric;
            this.TIdGDr.Visible = false;
            this.TIdGDr.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdGDr.TextChanged += new System.EventHandler(this.TIdGDr_TextChanged);

            this.tabItem27.AttachedControl = this.tabControlPanel29;
            this.tabItem27.Name = "tabItem27";
            this.tabItem27.Text = "ضرایب";

            this.DgGateD.AlternatingColors = true;
            this.DgGateD.BackColor = System.Drawing.Color.WhiteSmoke;
            DgGateD_DesignTimeLayout.LayoutString = resources.GetString("DgGateD_DesignTimeLayout.LayoutString");
            this.DgGateD.DesignTimeLayout = DgGateD_DesignTimeLayout;
            this.DgGateD.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgGateD.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgGateD.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgGateD.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgGateD.GroupByBoxVisible = false;
            this.DgGateD.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgGateD.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgGateD.Location = new System.Drawing.Point(1, 1);
            this.DgGateD.Name = "DgGateD";
            this.DgGateD.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgGateD.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgGateD.ScrollBarWidth = 17;
            this.DgGateD.Size = new System.Drawing.Size(1026, 625);
            this.DgGateD.TabIndex = 330;
            this.DgGateD.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgGateD.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgGateD_MouseUp);
            this.DgGateD.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgGateD_KeyUp);

            this.labelX68.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX68.AutoSize = true;
            this.labelX68.BackColor = System.Drawing.Color.Transparent;
            this.labelX68.Location = new System.Drawing.Point(254, 483);
            this.labelX68.Name = "labelX68";
            this.labelX68.Size = new System.Drawing.Size(9, 15);
            this.labelX68.TabIndex = 324;
            this.labelX68.Text = "تا";

            this.tabItem22.AttachedControl = this.tabControlPanel24;
            this.tabItem22.Name = "tabItem22";
            this.tabItem22.Text = "قطع درختان";

            this.tabControlPanel25.Controls.Add(this.DgTafkikArse);
            this.tabControlPanel25.Controls.Add(this.tabControl12);
            this.tabControlPanel25.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel25.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel25.Name = "tabControlPanel25";
            this.tabControlPanel25.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel25.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel25.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel25.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel25.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel25.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel25.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel25.Style.GradientAngle = 90;
            this.tabControlPanel25.TabIndex = 11;
            this.tabControlPanel25.TabItem = this.tabItem23;

            this.DgTafkikArse.AlternatingColors = true;
            this.DgTafkikArse.BackColor = System.Drawing.Color.WhiteSmoke;
            DgTafkikArse_DesignTimeLayout.LayoutString = resources.GetString("DgTafkikArse_DesignTimeLayout.LayoutString");
            this.DgTafkikArse.DesignTimeLayout = DgTafkikArse_DesignTimeLayout;
            this.DgTafkikArse.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgTafkikArse.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgTafkikArse.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgTafkikArse.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgTafkikArse.GroupByBoxVisible = false;
            this.DgTafkikArse.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgTafkikArse.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgTafkikArse.Location = new System.Drawing.Point(1, 1);
            this.DgTafkikArse.Name = "DgTafkikArse";
            this.DgTafkikArse.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgTafkikArse.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgTafkikArse.ScrollBarWidth = 17;
            this.DgTafkikArse.Size = new System.Drawing.Size(1026, 457);
            this.DgTafkikArse.TabIndex = 329;
            this.DgTafkikArse.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgTafkikArse.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgTafkikArse_MouseUp);
            this.DgTafkikArse.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgTafkikArse_KeyUp);
            // tabControl12
            this.tabControl12.CanReorderTabs = false;
            this.tabControl12.CloseButtonOnTabsAlwaysDisplayed = false;
            this.tabControl12.Controls.Add(this.tabControlPanel28);
            this.tabControl12.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl12.Location = new System.Drawing.Point(1, 458);
            this.tabControl12.Name = "tabControl12";
            this.tabControl12.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl12.SelectedTabIndex = 0;
            this.tabControl12.Size = new System.Drawing.Size(1026, 168);
            this.tabControl12.TabIndex = 328;
            this.tabControl12.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl12.Tabs.Add(this.tabItem26);
            this.tabControl12.TabsVisible = false;
            this.tabControl12.Text = "tabControl12";
            // tabControlPanel28
            this.tabControlPanel28.Controls.Add(this.labelX78);
            this.tabControlPanel28.Controls.Add(this.cno1);
            this.tabControlPanel28.Controls.Add(this.TDateTaA2);
            this.tabControlPanel28.Controls.Add(this.labelX79);
            this.tabControlPanel28.Controls.Add(this.labelX80);
            this.tabControlPanel28.Controls.Add(this.TDateAsA2);
            this.tabControlPanel28.Controls.Add(this.TMetrazTa);
            this.tabControlPanel28.Controls.Add(this.labelX81);
            this.tabControlPanel28.Controls.Add(this.TMetrazAs);
            this.tabControlPanel28.Controls.Add(this.labelX82);
            this.tabControlPanel28.Controls.Add(this.TSharhTafkikarse);
            this.tabControlPanel28.Controls.Add(this.labelX83);
            this.tabControlPanel28.Controls.Add(this.TDarsadTafkikarse);
            this.tabControlPanel28.Controls.Add(this.labelX84);
            this.tabControlPanel28.Controls.Add(this.TIdTafkikArse);
            this.tabControlPanel28.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel28.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel28.Name = "tabControlPanel28";
            this.tabControlPanel28.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel28.Size = new System.Drawing.Size(1026, 142);
            this.tabControlPanel28.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel28.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel28.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel28.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel28.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel28.Style.GradientAngle = 90;
            this.tabControlPanel28.TabIndex = 1;
            this.tabControlPanel28.TabItem = this.tabItem26;
            // labelX78
            this.labelX78.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX78.AutoSize = true;
            this.labelX78.BackColor = System.Drawing.Color.Transparent;
            this.labelX78.Location = new System.Drawing.Point(784, 33);
            this.labelX78.Name = "labelX78";
            this.labelX78.Size = new System.Drawing.Size(31, 15);
            this.labelX78.TabIndex = 347;
            this.labelX78.Text = "کاربری";
            // cno1
            this.cno1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.cno1.DisplayMember = "Text";
            this.cno1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.cno1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.cno1.FormattingEnabled = true;
            this.cno1.ItemHeight = 14;
            this.cno1.Items.AddRange(new object[] {
            this.comboItem71,
            this.comboItem72});
            this.cno1.Location = new System.Drawing.Point(537, 30);
            this.cno1.Name = "cno1";
            this.cno1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.cno1.Size = new System.Drawing.Size(240, 20);
            this.cno1.TabIndex = 346;
            this.cno1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.cno1_KeyDown);
            // comboItem71
            this.comboItem71.Text = "کاربری مسکونی";
            this.comboItem71.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem71.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem72
            this.comboItem72.Text = "کاربری تجاری صنعتی";
            this.comboItem72.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem72.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // TDateTaA2
            this.TDateTaA2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateTaA2.BackColor = System.Drawing.Color.White;
            this.TDateTaA2.Border.Class = "TextBoxBorder";
            this.TDateTaA2.Enabled = false;
            this.TDateTaA2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateTaA2.Location = new System.Drawing.Point(212, 32);
            this.TDateTaA2.MaxLength = 10;
            this.TDateTaA2.Name = "TDateTaA2";
            this.TDateTaA2.NoeEjbariAll = fensaro.NoeEjbariAll.Add;
            this.TDateTaA2.Size = new System.Drawing.Size(78, 20);
            this.TDateTaA2.TabIndex = 348;
            this.TDateTaA2.TypeAll = fensaro.TypeAll.Telephone;
            this.TDateTaA2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX79
            this.labelX79.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX79.AutoSize = true;
            this.labelX79.BackColor = System.Drawing.Color.Transparent;
            this.labelX79.Location = new System.Drawing.Point(296, 32);
            this.labelX79.Name = "labelX79";
            this.labelX79.Size = new System.Drawing.Size(52, 15);
            this.labelX79.TabIndex = 344;
            this.labelX79.Text = "تاریخ اجرا تا";
            // labelX80
            this.labelX80.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX80.AutoSize = true;
            this.labelX80.BackColor = System.Drawing.Color.Transparent;
            this.labelX80.Location = new System.Drawing.Point(458, 32);
            this.labelX80.Name = "labelX80";
            this.labelX80.Size = new System.Drawing.Size(53, 15);
            this.labelX80.TabIndex = 343;
            this.labelX80.Text = "تاریخ اجرا از";
            // TDateAsA2
            this.TDateAsA2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateAsA2.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDateAsA2.Border.Class = "TextBoxBorder";
            this.TDateAsA2.Enabled = false;
            this.TDateAsA2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateAsA2.Location = new System.Drawing.Point(374, 32);
            this.TDateAsA2.MaxLength = 10;
            this.TDateAsA2.Name = "TDateAsA2";
            this.TDateAsA2.NoeEjbariAll = fensaro.NoeEjbariAll.Miness;
            this.TDateAsA2.Size = new System.Drawing.Size(78, 20);
            this.TDateAsA2.TabIndex = 347;
            this.TDateAsA2.TypeAll = fensaro.TypeAll.Telephone;
            this.TDateAsA2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // TMetrazTa
            this.TMetrazTa.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMetrazTa.BackColor = System.Drawing.Color.LemonChiffon;
            this.TMetrazTa.Border.Class = "TextBoxBorder";
            this.TMetrazTa.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMetrazTa.Location = new System.Drawing.Point(537, 57);
            this.TMetrazTa.MaxLength = 6;
            this.TMetrazTa.Name = "TMetrazTa";
            this.TMetrazTa.NoeEjbariAll = fensaro.NoeEjbariAll.Miness;
            this.TMetrazTa.Size = new System.Drawing.Size(78, 20);
            this.TMetrazTa.TabIndex = 350;
            this.TMetrazTa.TypeAll = fensaro.TypeAll.Numeric;
            this.TMetrazTa.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX81
            this.labelX81.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX81.AutoSize = true;
            this.labelX81.BackColor = System.Drawing.Color.Transparent;
            this.labelX81.Location = new System.Drawing.Point(621, 60);
            this.labelX81.Name = "labelX81";
            this.labelX81.Size = new System.Drawing.Size(9, 15);
            this.labelX81.TabIndex = 340;
            this.labelX81.Text = "تا";
            // TMetrazAs
            this.TMetrazAs.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMetrazAs.BackColor = System.Drawing.Color.LemonChiffon;
            this.TMetrazAs.Border.Class = "TextBoxBorder";
            this.TMetrazAs.Enabled = false;
            this.TMetrazAs.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMetrazAs.Location = new System.Drawing.Point(699, 60);
            this.TMetrazAs.MaxLength = 6;
            this.TMetrazAs.Name = "TMetrazAs";
            this.TMetrazAs.NoeEjbariAll = fensaro.NoeEjbariAll.Miness;
            this.TMetrazAs.Size = new System.Drawing.Size(78, 20);
            this.TMetrazAs.TabIndex = 349;
            this.TMetrazAs.TypeAll = fensaro.TypeAll.Numeric;
            this.TMetrazAs.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX82
            this.labelX82.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX82.AutoSize = true;
            this.labelX82.BackColor = System.Drawing.Color.Transparent;
            this.labelX82.Location = new System.Drawing.Point(783, 60);
            this.labelX82.Name = "labelX82";
            this.labelX82.Size = new System.Drawing.Size(32, 15);
            this.labelX82.TabIndex = 338;
            this.labelX82.Text = "متراژ از";
            // TSharhTafkikarse
            this.TSharhTafkikarse.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhTafkikarse.BackColor = System.Drawing.Color.White;
            this.TSharhTafkikarse.Border.Class = "TextBoxBorder";
            this.TSharhTafkikarse.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharhTafkikarse.Location = new System.Drawing.Point(212, 92);
            this.TSharhTafkikarse.MaxLength = 150;
            this.TSharhTafkikarse.Name = "TSharhTafkikarse";
            this.TSharhTafkikarse.NoeEjbariAll = fensaro.NoeEjbariAll.Add;
            this.TSharhTafkikarse.Size = new System.Drawing.Size(565, 20);
            this.TSharhTafkikarse.TabIndex = 352;
            this.TSharhTafkikarse.TypeAll = fensaro.TypeAll.Rtl;
            this.TSharhTafkikarse.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharhTafkikarse.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
            // labelX83
            this.labelX83.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX83.AutoSize = true;
            this.labelX83.BackColor = System.Drawing.Color.Transparent;
            this.labelX83.Location = new System.Drawing.Point(791, 92);
            this.labelX83.Name = "labelX83";
            this.labelX83.Size = new System.Drawing.Size(24, 15);
            this.labelX83.TabIndex = 336;
            this.labelX83.Text = "شرح";
            // TDarsadTafkikarse
            this.TDarsadTafkikarse.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDarsadTafkikarse.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDarsadTafkikarse.Border.Class = "TextBoxBorder";
            this.TDarsadTafkikarse.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDarsadTafkikarse.Location = new System.Drawing.Point(212, 60);
            this.TDarsadTafkikarse.MaxLength = 6;
            this.TDarsadTafkikarse.Name = "TDarsadTafkikarse";
            this.TDarsadTafkikarse.NoeEjbariAll = fensaro.NoeEjbariAll.Miness;
            this.TDarsadTafkikarse.Size = new System.Drawing.Size(78, 20);
            this.TDarsadTafkikarse.TabIndex = 351;
            this.TDarsadTafkikarse.TypeAll = fensaro.TypeAll.Rtl;
            this.TDarsadTafkikarse.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDarsadTafkikarse.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TDarsadTafkikarse_KeyPress);
            // labelX84
            this.labelX84.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX84.AutoSize = true;
            this.labelX84.BackColor = System.Drawing.Color.Transparent;
            this.labelX84.Location = new System.Drawing.Point(321, 60);
            this.labelX84.Name = "labelX84";
            this.labelX84.Size = new System.Drawing.Size(28, 15);
            this.labelX84.TabIndex = 334;
            this.labelX84.Text = "ضریب";
            // TIdTafkikArse
            this.TIdTafkikArse.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdTafkikArse.BackColor = System.Drawing.Color.White;
            this.TIdTafkikArse.Border.Class = "TextBoxBorder";
            this.TIdTafkikArse.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdTafkikArse.Location = new System.Drawing.Point(974, 4);
            this.TIdTafkikArse.MaxLength = 10;
            this.TIdTafkikArse.Name = "TIdTafkikArse";
            this.TIdTafkikArse.NoeEjbariAll = fensaro.NoeEjbariAll.Add;
            this.TIdTafkikArse.Size = new System.Drawing.Size(48, 20);
            this.TIdTafkikArse.TabIndex = 271;
            this.TIdTafkikArse.TypeAll = fensaro.TypeAll.Numeric;
            this.TIdTafkikArse.Visible = false;
            this.TIdTafkikArse.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TIdTafkikArse.TextChanged += new System.EventHandler(this.TIdTafkikArse_TextChanged);
            // tabItem26
            this.tabItem26.AttachedControl = this.tabControlPanel28;
            this.tabItem26.Name = "tabItem26";
            this.tabItem26.Text = "ضرایب";
            // tabItem23
            this.tabItem23.AttachedControl = this.tabControlPanel25;
            this.tabItem23.Name = "tabItem23";
            this.tabItem23.Text = "تفکیک عرصه";
            // tabControlPanel26
            this.tabControlPanel26.Controls.Add(this.DgHaf);
            this.tabControlPanel26.Controls.Add(this.tabControl11);
            this.tabControlPanel26.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel26.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel26.Name = "tabControlPanel26";
            this.tabControlPanel26.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel26.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel26.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel26.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel26.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel26.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel26.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel26.Style.GradientAngle = 90;
            this.tabControlPanel26.TabIndex = 12;
            this.tabControlPanel26.TabItem = this.tabItem24;
            // DgHaf
            this.DgHaf.AlternatingColors = true;
            this.DgHaf.BackColor = System.Drawing.Color.WhiteSmoke;
            DgHaf_DesignTimeLayout.LayoutString = resources.GetString("DgHaf_DesignTimeLayout.LayoutString");
            this.DgHaf.DesignTimeLayout = DgHaf_DesignTimeLayout;
            this.DgHaf.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgHaf.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgHaf.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgHaf.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgHaf.GroupByBoxVisible = false;
            this.DgHaf.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgHaf.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgHaf.Location = new System.Drawing.Point(1, 1);
            this.DgHaf.Name = "DgHaf";
            this.DgHaf.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgHaf.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgHaf.ScrollBarWidth = 17;
            this.DgHaf.Size = new System.Drawing.Size(1026, 457);
            this.DgHaf.TabIndex = 349;
            this.DgHaf.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgHaf.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgHaf_MouseUp);
            this.DgHaf.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgHaf_KeyUp);
            // tabControl11
            this.tabControl11.CanReorderTabs = false;
            this.tabControl11.CloseButtonOnTabsAlwaysDisplayed = false;
            this.tabControl11.Controls.Add(this.tabControlPanel27);
            this.tabControl11.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl11.Location = new System.Drawing.Point(1, 458);
            this.tabControl11.Name = "tabControl11";
            this.tabControl11.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl11.SelectedTabIndex = 0;
            this.tabControl11.Size = new System.Drawing.Size(1026, 168);
            this.tabControl11.TabIndex = 327;
            this.tabControl11.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl11.Tabs.Add(this.tabItem25);
            this.tabControl11.TabsVisible = false;
            this.tabControl11.Text = "tabControl11";

            // tabControlPanel27
            this.tabControlPanel27.Controls.Add(this.labelX73);
            this.tabControlPanel27.Controls.Add(this.conoe2);
            this.tabControlPanel27.Controls.Add(this.TDateTaA3);
            this.tabControlPanel27.Controls.Add(this.labelX74);
            this.tabControlPanel27.Controls.Add(this.labelX75);
            this.tabControlPanel27.Controls.Add(this.TDateAsA3);
            this.tabControlPanel27.Controls.Add(this.TMabMetr);
            this.tabControlPanel27.Controls.Add(this.labelX76);
            this.tabControlPanel27.Controls.Add(this.TSharhhafari);
            this.tabControlPanel27.Controls.Add(this.labelX77);
            this.tabControlPanel27.Controls.Add(this.TIdHafari);
            this.tabControlPanel27.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel27.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel27.Name = "tabControlPanel27";
            this.tabControlPanel27.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel27.Size = new System.Drawing.Size(1026, 142);
            this.tabControlPanel27.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel27.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel27.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel27.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel27.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel27.Style.GradientAngle = 90;
            this.tabControlPanel27.TabIndex = 1;
            this.tabControlPanel27.TabItem = this.tabItem25;
            // labelX73
            this.labelX73.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX73.AutoSize = true;
            this.labelX73.BackColor = System.Drawing.Color.Transparent;
            this.labelX73.Location = new System.Drawing.Point(776, 38);
            this.labelX73.Name = "labelX73";
            this.labelX73.Size = new System.Drawing.Size(49, 15);
            this.labelX73.TabIndex = 357;
            this.labelX73.Text = "نوع حفاری";
            // conoe2
            this.conoe2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.conoe2.DisplayMember = "Text";
            this.conoe2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.conoe2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.conoe2.FormattingEnabled = true;
            this.conoe2.ItemHeight = 14;
        }
    }
}
