/*
 * Configures the form's tab panels, grids and typed input fields, and wires their key, mouse and
 * text handlers.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : Form
    {
        #region MyRegion

        /// <summary>
        /// Both grids load their saved column layouts from the form's resource strings.
        /// </summary>
        private void InitializeComponentPart2()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Am_Arse_Darsad1));
            Janus.Windows.GridEX.GridEXLayout DgTablo_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout DgKM_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.comboItem53.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem54.Text = "تابلوهای تجاری نصب شده در سر درب با تبلیغ اشتراکی کالاهای داخلی وخارجی";
            this.comboItem54.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem54.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem55.Text = "تابلوهای تجاری نصب شده در پمپ بنزین هاوپمپ گاز وسایر فضاهای روباز";
            this.comboItem55.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem55.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem56.Text = "تابلوهای روان یاLED";
            this.comboItem56.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem56.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX51
            // 
            this.labelX51.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX51.AutoSize = true;
            this.labelX51.BackColor = System.Drawing.Color.Transparent;
            this.labelX51.Location = new System.Drawing.Point(867, 36);
            this.labelX51.Name = "labelX51";
            this.labelX51.Size = new System.Drawing.Size(38, 15);
            this.labelX51.TabIndex = 299;
            this.labelX51.Text = "نوع تابلو";
            // 
            // TDateAsT
            // 
            this.TDateAsT.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateAsT.BackColor = System.Drawing.Color.White;
            this.TDateAsT.Border.Class = "TextBoxBorder";
            this.TDateAsT.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateAsT.Location = new System.Drawing.Point(286, 61);
            this.TDateAsT.MaxLength = 10;
            this.TDateAsT.Name = "TDateAsT";
            this.TDateAsT.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TDateAsT.Size = new System.Drawing.Size(83, 20);
            this.TDateAsT.TabIndex = 3;
            this.TDateAsT.TypeAll = fensaro.TypeAll.ShamsiDate;
            this.TDateAsT.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // TSharhT
            // 
            this.TSharhT.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhT.BackColor = System.Drawing.Color.White;
            this.TSharhT.Border.Class = "TextBoxBorder";
            this.TSharhT.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharhT.Location = new System.Drawing.Point(121, 88);
            this.TSharhT.MaxLength = 150;
            this.TSharhT.Name = "TSharhT";
            this.TSharhT.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TSharhT.Size = new System.Drawing.Size(740, 20);
            this.TSharhT.TabIndex = 5;
            this.TSharhT.TypeAll = fensaro.TypeAll.Text;
            this.TSharhT.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            this.TSharhT.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
            // 
            // labelX52
            // 
            this.labelX52.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX52.AutoSize = true;
            this.labelX52.BackColor = System.Drawing.Color.Transparent;
            this.labelX52.Location = new System.Drawing.Point(881, 88);
            this.labelX52.Name = "labelX52";
            this.labelX52.Size = new System.Drawing.Size(24, 15);
            this.labelX52.TabIndex = 296;
            this.labelX52.Text = "شرح";
            // 
            // TIdTab
            // 
            this.TIdTab.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdTab.BackColor = System.Drawing.Color.White;
            this.TIdTab.Border.Class = "TextBoxBorder";
            this.TIdTab.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdTab.Location = new System.Drawing.Point(974, 4);
            this.TIdTab.MaxLength = 10;
            this.TIdTab.Name = "TIdTab";
            this.TIdTab.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TIdTab.Size = new System.Drawing.Size(48, 20);
            this.TIdTab.TabIndex = 271;
            this.TIdTab.TypeAll = fensaro.TypeAll.integer;
            this.TIdTab.Visible = false;
            this.TIdTab.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            this.TIdTab.TextChanged += new System.EventHandler(this.TIdTab_TextChanged);
            // 
            // tabItem17
            // 
            this.tabItem17.AttachedControl = this.tabControlPanel18;
            this.tabItem17.Name = "tabItem17";
            this.tabItem17.Text = "ضرایب";
            // 
            // DgTablo
            // 
            this.DgTablo.AlternatingColors = true;
            this.DgTablo.BackColor = System.Drawing.Color.WhiteSmoke;
            DgTablo_DesignTimeLayout.LayoutString = resources.GetString("DgTablo_DesignTimeLayout.LayoutString");
            this.DgTablo.DesignTimeLayout = DgTablo_DesignTimeLayout;
            this.DgTablo.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgTablo.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgTablo.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgTablo.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgTablo.GroupByBoxVisible = false;
            this.DgTablo.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgTablo.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far;
            this.DgTablo.Location = new System.Drawing.Point(1, 1);
            this.DgTablo.Name = "DgTablo";
            this.DgTablo.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgTablo.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgTablo.ScrollBarWidth = 17;
            this.DgTablo.Size = new System.Drawing.Size(1026, 625);
            this.DgTablo.TabIndex = 298;
            this.DgTablo.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            this.DgTablo.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgTablo_MouseUp);
            this.DgTablo.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgTablo_KeyUp);
            //
            // tabItem16
            // 
            this.tabItem16.AttachedControl = this.tabControlPanel17;
            this.tabItem16.Name = "tabItem16";
            this.tabItem16.Text = "ضریب تابلوهای تبلیغاتی";
            this.tabItem16.Visible = false;
            //
            // tabControlPanel19
            // 
            this.tabControlPanel19.Controls.Add(this.tabControlPanel21);
            this.tabControlPanel19.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel19.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel19.Name = "tabControlPanel19";
            this.tabControlPanel19.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel19.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel19.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel19.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel19.Style.Border = DevComponents.DotNetBar.eBorderType.Etched;
            this.tabControlPanel19.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel19.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel19.Style.GradientAngle = 90;
            this.tabControlPanel19.TabIndex = 8;
            this.tabControlPanel19.TabItem = this.tabItem18;
            // 
            // tabControlPanel21
            // 
            this.tabControlPanel21.Controls.Add(this.tabControl9);
            this.tabControlPanel21.Controls.Add(this.DgKM);
            this.tabControlPanel21.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel21.Location = new System.Drawing.Point(1, 1);
            this.tabControlPanel21.Name = "tabControlPanel21";
            this.tabControlPanel21.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel21.Size = new System.Drawing.Size(1026, 625);
            this.tabControlPanel21.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel21.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel21.Style.Border = DevComponents.DotNetBar.eBorderType.Etched;
            this.tabControlPanel21.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel21.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel21.Style.GradientAngle = 90;
            this.tabControlPanel21.TabIndex = 10;
            this.tabControlPanel21.TabItem = this.tabItem11;
            //
            // tabControl9
            //
            this.tabControl9.CanReorderTabs = false;
            this.tabControl9.CloseButtonOnTabsAlwaysDisplayed = false;
            this.tabControl9.Controls.Add(this.tabControlPanel22);
            this.tabControl9.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl9.Location = new System.Drawing.Point(1, 456);
            this.tabControl9.Name = "tabControl9";
            this.tabControl9.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl9.SelectedTabIndex = 0;
            this.tabControl9.Size = new System.Drawing.Size(1024, 168);
            this.tabControl9.TabIndex = 309;
            this.tabControl9.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.MultiLineFixed;
            this.tabControl9.Tabs.Add(this.tabItem20);
            this.tabControl9.TabsVisible = false;
            this.tabControl9.Text = "tabControl9";
            //
            // tabControlPanel22
            // 
            this.tabControlPanel22.Controls.Add(this.IdMn);
            this.tabControlPanel22.Controls.Add(this.IdM);
            this.tabControlPanel22.Controls.Add(this.TmabSa);
            this.tabControlPanel22.Controls.Add(this.labelX58);
            this.tabControlPanel22.Controls.Add(this.TDateTaM);
            this.tabControlPanel22.Controls.Add(this.labelX59);
            this.tabControlPanel22.Controls.Add(this.labelX60);
            this.tabControlPanel22.Controls.Add(this.labelX61);
            this.tabControlPanel22.Controls.Add(this.TDateAsM);
            this.tabControlPanel22.Controls.Add(this.TSharhM);
            this.tabControlPanel22.Controls.Add(this.labelX62);
            this.tabControlPanel22.Controls.Add(this.TIdM);
            this.tabControlPanel22.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel22.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel22.Name = "tabControlPanel22";
            this.tabControlPanel22.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel22.Size = new System.Drawing.Size(1024, 142);
            this.tabControlPanel22.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel22.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel22.Style.Border = DevComponents.DotNetBar.eBorderType.Etched;
            this.tabControlPanel22.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel22.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel22.Style.GradientAngle = 90;
            this.tabControlPanel22.TabIndex = 1;
            this.tabControlPanel22.TabItem = this.tabItem20;
            // 
            // IdMn
            // 
            this.IdMn.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.IdMn.BackColor = System.Drawing.Color.White;
            this.IdMn.Border.Class = "TextBoxBorder";
            this.IdMn.Enabled = false;
            this.IdMn.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.IdMn.Location = new System.Drawing.Point(103, 34);
            this.IdMn.MaxLength = 150;
            this.IdMn.Name = "IdMn";
            this.IdMn.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.IdMn.Size = new System.Drawing.Size(631, 20);
            this.IdMn.TabIndex = 318;
            this.IdMn.TypeAll = fensaro.TypeAll.Text;
            this.IdMn.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // IdM
            // 
            this.IdM.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.IdM.BackColor = System.Drawing.Color.White;
            this.IdM.Border.Class = "TextBoxBorder";
            this.IdM.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.IdM.Location = new System.Drawing.Point(733, 34);
            this.IdM.MaxLength = 150;
            this.IdM.Name = "IdM";
            this.IdM.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.IdM.ReadOnly = true;
            this.IdM.Size = new System.Drawing.Size(110, 20);
            this.IdM.TabIndex = 1;
            this.IdM.TypeAll = fensaro.TypeAll.Text;
            this.IdM.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            this.IdM.WatermarkText = "انتخاب با F1";
            this.IdM.KeyDown += new System.Windows.Forms.KeyEventHandler(this.IdM_KeyDown);
            // 
            // TmabSa
            // 
            this.TmabSa.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TmabSa.BackColor = System.Drawing.Color.White;
            this.TmabSa.Border.Class = "TextBoxBorder";
            this.TmabSa.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TmabSa.Location = new System.Drawing.Point(733, 61);
            this.TmabSa.MaxLength = 12;
            this.TmabSa.Name = "TmabSa";
            this.TmabSa.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TmabSa.Size = new System.Drawing.Size(110, 20);
            this.TmabSa.TabIndex = 2;
            this.TmabSa.TypeAll = fensaro.TypeAll.number;
            this.TmabSa.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX58
            // 
            this.labelX58.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX58.AutoSize = true;
            this.labelX58.BackColor = System.Drawing.Color.Transparent;
            this.labelX58.Location = new System.Drawing.Point(862, 63);
            this.labelX58.Name = "labelX58";
            this.labelX58.Size = new System.Drawing.Size(59, 15);
            this.labelX58.TabIndex = 315;
            this.labelX58.Text = "مبلغ ساعتی";
            // 
            // TDateTaM
            // 
            this.TDateTaM.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateTaM.BackColor = System.Drawing.Color.White;
            this.TDateTaM.Border.Class = "TextBoxBorder";
            this.TDateTaM.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateTaM.Location = new System.Drawing.Point(103, 61);
            this.TDateTaM.MaxLength = 10;
            this.TDateTaM.Name = "TDateTaM";
            this.TDateTaM.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TDateTaM.Size = new System.Drawing.Size(83, 20);
            this.TDateTaM.TabIndex = 4;
            this.TDateTaM.TypeAll = fensaro.TypeAll.ShamsiDate;
            this.TDateTaM.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX59
            // 
            this.labelX59.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX59.AutoSize = true;
            this.labelX59.BackColor = System.Drawing.Color.Transparent;
            this.labelX59.Location = new System.Drawing.Point(192, 61);
            this.labelX59.Name = "labelX59";
            this.labelX59.Size = new System.Drawing.Size(52, 15);
            this.labelX59.TabIndex = 313;
            this.labelX59.Text = "تاریخ اجرا تا";
            // 
            // labelX60
            // 
            this.labelX60.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX60.AutoSize = true;
            this.labelX60.BackColor = System.Drawing.Color.Transparent;
            this.labelX60.Location = new System.Drawing.Point(357, 61);
            this.labelX60.Name = "labelX60";
            this.labelX60.Size = new System.Drawing.Size(53, 15);
            this.labelX60.TabIndex = 312;
            this.labelX60.Text = "تاریخ اجرا از";
            // 
            // labelX61
            // 
            this.labelX61.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX61.AutoSize = true;
            this.labelX61.BackColor = System.Drawing.Color.Transparent;
            this.labelX61.Location = new System.Drawing.Point(849, 36);
            this.labelX61.Name = "labelX61";
            this.labelX61.Size = new System.Drawing.Size(72, 15);
            this.labelX61.TabIndex = 311;
            this.labelX61.Text = "نوع ماشین آلات";
            // 
            // TDateAsM
            // 
            this.TDateAsM.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateAsM.BackColor = System.Drawing.Color.White;
            this.TDateAsM.Border.Class = "TextBoxBorder";
            this.TDateAsM.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateAsM.Location = new System.Drawing.Point(268, 61);
            this.TDateAsM.MaxLength = 10;
            this.TDateAsM.Name = "TDateAsM";
            this.TDateAsM.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TDateAsM.Size = new System.Drawing.Size(83, 20);
            this.TDateAsM.TabIndex = 3;
            this.TDateAsM.TypeAll = fensaro.TypeAll.ShamsiDate;
            this.TDateAsM.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // TSharhM
            // 
            this.TSharhM.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhM.BackColor = System.Drawing.Color.White;
            this.TSharhM.Border.Class = "TextBoxBorder";
            this.TSharhM.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharhM.Location = new System.Drawing.Point(103, 88);
            this.TSharhM.MaxLength = 150;
            this.TSharhM.Name = "TSharhM";
            this.TSharhM.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TSharhM.Size = new System.Drawing.Size(740, 20);
            this.TSharhM.TabIndex = 5;
            this.TSharhM.TypeAll = fensaro.TypeAll.Text;
            this.TSharhM.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            this.TSharhM.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
            // 
            // labelX62
            // 
            this.labelX62.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX62.AutoSize = true;
            this.labelX62.BackColor = System.Drawing.Color.Transparent;
            this.labelX62.Location = new System.Drawing.Point(898, 90);
            this.labelX62.Name = "labelX62";
            this.labelX62.Size = new System.Drawing.Size(24, 15);
            this.labelX62.TabIndex = 308;
            this.labelX62.Text = "شرح";
            // 
            // TIdM
            // 
            this.TIdM.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdM.BackColor = System.Drawing.Color.White;
            this.TIdM.Border.Class = "TextBoxBorder";
            this.TIdM.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdM.Location = new System.Drawing.Point(973, 4);
            this.TIdM.MaxLength = 10;
            this.TIdM.Name = "TIdM";
            this.TIdM.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TIdM.Size = new System.Drawing.Size(48, 20);
            this.TIdM.TabIndex = 271;
            this.TIdM.TypeAll = fensaro.TypeAll.integer;
            this.TIdM.Visible = false;
            this.TIdM.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            this.TIdM.TextChanged += new System.EventHandler(this.TIdM_TextChanged);
            // 
            // tabItem20
            // 
            this.tabItem20.AttachedControl = this.tabControlPanel22;
            this.tabItem20.Name = "tabItem20";
            this.tabItem20.Text = "ضرایب";
            // 
            // DgKM
            // 
            this.DgKM.AlternatingColors = true;
            this.DgKM.BackColor = System.Drawing.Color.WhiteSmoke;
            DgKM_DesignTimeLayout.LayoutString = resources.GetString("DgKM_DesignTimeLayout.LayoutString");
            this.DgKM.DesignTimeLayout = DgKM_DesignTimeLayout;
            this.DgKM.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgKM.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.DgKM.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgKM.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgKM.GroupByBoxVisible = false;
            this.DgKM.HeaderFormatStyle.LineAlignment =Janus.Windows.GridEX.TextAlignment.Center;
            this.DgKM.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far;
            this.DgKM.Location = new System.Drawing.Point(1, 1);
            this.DgKM.Name = "DgKM";
            this.DgKM.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgKM.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgKM.ScrollBarWidth = 17;
            this.DgKM.Size = new System.Drawing.Size(1024, 623);
            this.DgKM.TabIndex = 308;
            this.DgKM.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            this.DgKM.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgKM_MouseUp);
            this.DgKM.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgKM_KeyUp);
            // 
            // tabItem11
            // 
            this.tabItem11.AttachedControl = this.tabControlPanel12;
            this.tabItem11.Name = "tabItem11";
            this.tabItem11.Text = "ضرایب";
            //
            // tabControlPanel12
            // 
            this.tabControlPanel12.Controls.Add(this.TDateTaPA);
            this.tabControlPanel12.Controls.Add(this.labelX27);
            this.tabControlPanel12.Controls.Add(this.labelX28);
            this.tabControlPanel12.Controls.Add(this.TDateAsPA);
            this.tabControlPanel12.Controls.Add(this.labelX23);
            this.tabControlPanel12.Controls.Add(this.TZibanaTa);
            this.tabControlPanel12.Controls.Add(this.labelX24);
            this.tabControlPanel12.Controls.Add(this.TZibanaAs);
            this.tabControlPanel12.Controls.Add(this.labelX25);
            this.tabControlPanel12.Controls.Add(this.TSharhPA);
            this.tabControlPanel12.Controls.Add(this.labelX26);
            this.tabControlPanel12.Controls.Add(this.TMabPz);
            this.tabControlPanel12.Controls.Add(this.labelX29);
            this.tabControlPanel12.Controls.Add(this.TIdZP);
            this.tabControlPanel12.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel12.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel12.Name = "tabControlPanel12";
            this.tabControlPanel12.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel12.Size = new System.Drawing.Size(1026, 142);
            this.tabControlPanel12.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel12.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel12.Style.Border = DevComponents.DotNetBar.eBorderType.Etched;
            this.tabControlPanel12.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel12.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel12.Style.GradientAngle = 90;
            this.tabControlPanel12.TabIndex = 1;
            this.tabControlPanel12.TabItem = this.tabItem11;
            // 
            // TDateTaPA
            // 
            this.TDateTaPA.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateTaPA.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDateTaPA.Border.Class = "TextBoxBorder";
            this.TDateTaPA.Enabled = false;
            this.TDateTaPA.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateTaPA.Location = new System.Drawing.Point(192, 35);
            this.TDateTaPA.MaxLength = 10;
            this.TDateTaPA.Name = "TDateTaPA";
            this.TDateTaPA.NoeEjbariAll = fensaro.NoeEjbariAll.Mored;
            this.TDateTaPA.Size = new System.Drawing.Size(110, 20);
            this.TDateTaPA.TabIndex = 2;
            this.TDateTaPA.TypeAll = fensaro.TypeAll.ShamsiDate;
            this.TDateTaPA.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX27
            // 
            this.labelX27.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX27.AutoSize = true;
            this.labelX27.BackColor = System.Drawing.Color.Transparent;
            this.labelX27.Location = new System.Drawing.Point(330, 36);
            this.labelX27.Name = "labelX27";
            this.labelX27.Size = new System.Drawing.Size(52, 15);
            this.labelX27.TabIndex = 283;
            this.labelX27.Text = "تاریخ اجرا تا";
            // 
            // labelX28
            // 
            this.labelX28.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX28.AutoSize = true;
            this.labelX28.BackColor = System.Drawing.Color.Transparent;
            this.labelX28.Location = new System.Drawing.Point(779, 36);
            this.labelX28.Name = "labelX28";
            this.labelX28.Size = new System.Drawing.Size(53, 15);
            this.labelX28.TabIndex = 282;
            this.labelX28.Text = "تاریخ اجرا از";
            // 
            // TDateAsPA
            // 
            this.TDateAsPA.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateAsPA.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDateAsPA.Border.Class = "TextBoxBorder";
            this.TDateAsPA.Enabled = false;
            this.TDateAsPA.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateAsPA.Location = new System.Drawing.Point(647, 35);
            this.TDateAsPA.MaxLength = 10;
            this.TDateAsPA.Name = "TDateAsPA";
            this.TDateAsPA.NoeEjbariAll = fensaro.NoeEjbariAll.Mored;
            this.TDateAsPA.Size = new System.Drawing.Size(110, 20);
            this.TDateAsPA.TabIndex = 1;
            this.TDateAsPA.TypeAll = fensaro.TypeAll.ShamsiDate;
            this.TDateAsPA.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX23
            // 
            this.labelX23.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX23.AutoSize = true;
            this.labelX23.BackColor = System.Drawing.Color.Transparent;
            this.labelX23.Location = new System.Drawing.Point(192, 62);
            this.labelX23.Name = "labelX23";
            this.labelX23.Size = new System.Drawing.Size(19, 15);
            this.labelX23.TabIndex = 280;
            this.labelX23.Text = "ریال";
            // 
            // TZibanaTa
            // 
            this.TZibanaTa.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TZibanaTa.BackColor = System.Drawing.Color.LemonChiffon;
            this.TZibanaTa.Border.Class = "TextBoxBorder";
            this.TZibanaTa.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TZibanaTa.Location = new System.Drawing.Point(397, 61);
            this.TZibanaTa.MaxLength = 9;
            this.TZibanaTa.Name = "TZibanaTa";
            this.TZibanaTa.NoeEjbariAll = fensaro.NoeEjbariAll.Mored;
            this.TZibanaTa.Size = new System.Drawing.Size(137, 20);
            this.TZibanaTa.TabIndex = 4;
            this.TZibanaTa.TypeAll = fensaro.TypeAll.Digit;
            this.TZibanaTa.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            this.TZibanaTa.WatermarkText = "متر مربع";
            this.TZibanaTa.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TZibanaTa_KeyPress);
            // 
            // labelX24
            // 
            this.labelX24.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX24.AutoSize = true;
            this.labelX24.BackColor = System.Drawing.Color.Transparent;
            this.labelX24.Location = new System.Drawing.Point(540, 61);
            this.labelX24.Name = "labelX24";
            this.labelX24.Size = new System.Drawing.Size(36, 15);
            this.labelX24.TabIndex = 278;
            this.labelX24.Text = "زیر بنا تا";
            // 
            // TZibanaAs
            // 
            this.TZibanaAs.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TZibanaAs.BackColor = System.Drawing.Color.LemonChiffon;
            this.TZibanaAs.Border.Class = "TextBoxBorder";
            this.TZibanaAs.Enabled = false;
            this.TZibanaAs.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TZibanaAs.Location = new System.Drawing.Point(620, 61);
            this.TZibanaAs.MaxLength = 9;
            this.TZibanaAs.Name = "TZibanaAs";
            this.TZibanaAs.NoeEjbariAll = fensaro.NoeEjbariAll.Mored;
            this.TZibanaAs.Size = new System.Drawing.Size(137, 20);
            this.TZibanaAs.TabIndex = 3;
            this.TZibanaAs.TypeAll = fensaro.TypeAll.Digit;
            this.TZibanaAs.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            this.TZibanaAs.WatermarkText = "متر مربع";
            this.TZibanaAs.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TZibanaAs_KeyPress);
            // 
            // labelX25
            // 
            this.labelX25.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX25.AutoSize = true;
            this.labelX25.BackColor = System.Drawing.Color.Transparent;
            this.labelX25.Location = new System.Drawing.Point(793, 62);
            this.labelX25.Name = "labelX25";
            this.labelX25.Size = new System.Drawing.Size(37, 15);
            this.labelX25.TabIndex = 276;
            this.labelX25.Text = "زیر بنا از";
            // 
            // TSharhPA
            // 
            this.TSharhPA.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhPA.BackColor = System.Drawing.Color.White;
            this.TSharhPA.Border.Class = "TextBoxBorder";
            this.TSharhPA.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharhPA.Location = new System.Drawing.Point(192, 87);
            this.TSharhPA.MaxLength = 150;
            this.TSharhPA.Name = "TSharhPA";
            this.TSharhPA.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TSharhPA.Size = new System.Drawing.Size(565, 20);
            this.TSharhPA.TabIndex = 6;
            this.TSharhPA.TypeAll = fensaro.TypeAll.Text;
            this.TSharhPA.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            this.TSharhPA.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh_KeyDown);
            // 
            // labelX26
            // 
            this.labelX26.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX26.AutoSize = true;
            this.labelX26.BackColor = System.Drawing.Color.Transparent;
            this.labelX26.Location = new System.Drawing.Point(811, 88);
            this.labelX26.Name = "labelX26";
            this.labelX26.Size = new System.Drawing.Size(24, 15);
            this.labelX26.TabIndex = 274;
            this.labelX26.Text = "شرح";
            // 
            // TMabPz
            // 
            this.TMabPz.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabPz.BackColor = System.Drawing.Color.LemonChiffon;
            this.TMabPz.Border.Class = "TextBoxBorder";
            this.TMabPz.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabPz.Location = new System.Drawing.Point(217, 61);
            this.TMabPz.MaxLength = 12;
            this.TMabPz.Name = "TMabPz";
            this.TMabPz.NoeEjbariAll = fensaro.NoeEjbariAll.Mored;
            this.TMabPz.Size = new System.Drawing.Size(85, 20);
            this.TMabPz.TabIndex = 5;
            this.TMabPz.TypeAll = fensaro.TypeAll.number;
            this.TMabPz.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX29
            // 
            this.labelX29.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX29.AutoSize = true;
            this.labelX29.BackColor = System.Drawing.Color.Transparent;
            this.labelX29.Location = new System.Drawing.Point(308, 62);
            this.labelX29.Name = "labelX29";
            this.labelX29.Size = new System.Drawing.Size(81, 15);
            this.labelX29.TabIndex = 272;
            this.labelX29.Text = "هزینه هر متر مربع";
            // 
            // TIdZP
            // 
            this.TIdZP.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdZP.BackColor = System.Drawing.Color.White;
            this.TIdZP.Border.Class = "TextBoxBorder";
            this.TIdZP.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdZP.Location = new System.Drawing.Point(974, 4);
            this.TIdZP.MaxLength = 10;
            this.TIdZP.Name = "TIdZP";
            this.TIdZP.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TIdZP.Size = new System.Drawing.Size(48, 20);
            this.TIdZP.TabIndex = 271;
            this.TIdZP.TypeAll = fensaro.TypeAll.integer;
            this.TIdZP.Visible = false;
            this.TIdZP.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            this.TIdZP.TextChanged += new System.EventHandler(this.TIdZP_TextChanged);
            // 
            // tabItem18
            // 
            this.tabItem18.AttachedControl = this.tabControlPanel19;
            this.tabItem18.Name = "tabItem18";
            this.tabItem18.Text = "کرایه ماشین آلات";
            this.tabItem18.Visible = false;
            // 
            // tabControlPanel20
            // 
            this.tabControlPanel20.Controls.Add(this.tabControl10);
            this.tabControlPanel20.Controls.Add(this.DgJT);
            this.tabControlPanel20.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel20.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel20.Name = "tabControlPanel20";
            this.tabControlPanel20.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel20.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel20.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel20.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel20.Style.Border = DevComponents.DotNetBar.eBorderType.Etched;
            this.tabControlPanel20.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel20.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel20.Style.GradientAngle = 90;
            this.tabControlPanel20.TabIndex = 9;
            this.tabControlPanel20.TabItem = this.tabItem19;
            // 
            // tabControl10
            // 
            this.tabControl10.CanReorderTabs = false;
            this.tabControl10.CloseButtonOnTabsAlwaysDisplayed = false;
            this.tabControl10.Controls.Add(this.tabControlPanel23);
            this.tabControl10.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl10.Location = new System.Drawing.Point(1, 458);
            this.tabControl10.Name = "tabControl10";
            this.tabControl10.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl10.SelectedTabIndex = 0;
            this.tabControl10.Size = new System.Drawing.Size(1026, 168);
            this.tabControl10.TabIndex = 326;
            this.tabControl10.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.MultiLineFixed;
            this.tabControl10.Tabs.Add(this.tabItem21);
            this.tabControl10.TabsVisible = false;
            this.tabControl10.Text = "tabControl10";
            // 
            // tabControlPanel23
            // 
            this.tabControlPanel23.Controls.Add(this.labelX53);
            this.tabControlPanel23.Controls.Add(this.TmabJVn);
            this.tabControlPanel23.Controls.Add(this.labelX54);
            this.tabControlPanel23.Controls.Add(this.TDateTaVn);
            this.tabControlPanel23.Controls.Add(this.labelX55);
            this.tabControlPanel23.Controls.Add(this.CoVn);
            this.tabControlPanel23.Controls.Add(this.labelX56);
            this.tabControlPanel23.Controls.Add(this.TDateAsVn);
            this.tabControlPanel23.Controls.Add(this.TSharhVn);
            this.tabControlPanel23.Controls.Add(this.labelX57);
            this.tabControlPanel23.Controls.Add(this.TIdVn);
            this.tabControlPanel23.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel23.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel23.Name = "tabControlPanel23";
            this.tabControlPanel23.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel23.Size = new System.Drawing.Size(1026, 142);
            this.tabControlPanel23.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel23.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel23.Style.Border = DevComponents.DotNetBar.eBorderType.Etched;
            this.tabControlPanel23.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel23.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel23.Style.GradientAngle = 90;
            this.tabControlPanel23.TabIndex = 1;
            this.tabControlPanel23.TabItem = this.tabItem21;
            // 
            // labelX53
            // 
            this.labelX53.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX53.AutoSize = true;
            this.labelX53.BackColor = System.Drawing.Color.Transparent;
            this.labelX53.Location = new System.Drawing.Point(192, 63);
            this.labelX53.Name = "labelX53";
            this.labelX53.Size = new System.Drawing.Size(52, 15);
            this.labelX53.TabIndex = 323;
            this.labelX53.Text = "تاریخ اجرا تا";
            // 
            // TmabJVn
            // 
            this.TmabJVn.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TmabJVn.BackColor = System.Drawing.Color.White;
            this.TmabJVn.Border.Class = "TextBoxBorder";
            this.TmabJVn.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TmabJVn.Location = new System.Drawing.Point(733, 61);
            this.TmabJVn.MaxLength = 12;
            this.TmabJVn.Name = "TmabJVn";
            this.TmabJVn.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TmabJVn.Size = new System.Drawing.Size(110, 20);
            this.TmabJVn.TabIndex = 2;
            this.TmabJVn.TypeAll = fensaro.TypeAll.number;
            this.TmabJVn.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX54
            // 
            this.labelX54.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX54.AutoSize = true;
            this.labelX54.BackColor = System.Drawing.Color.Transparent;
            this.labelX54.Location = new System.Drawing.Point(871, 63);
            this.labelX54.Name = "labelX54";
            this.labelX54.Size = new System.Drawing.Size(52, 15);
            this.labelX54.TabIndex = 321;
            this.labelX54.Text = "مبلغ جریمه";
            // 
            // TDateTaVn
            // 
            this.TDateTaVn.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateTaVn.BackColor = System.Drawing.Color.White;
            this.TDateTaVn.Border.Class = "TextBoxBorder";
            this.TDateTaVn.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateTaVn.Location = new System.Drawing.Point(103, 61);
            this.TDateTaVn.MaxLength = 10;
            this.TDateTaVn.Name = "TDateTaVn";
            this.TDateTaVn.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TDateTaVn.Size = new System.Drawing.Size(83, 20);
            this.TDateTaVn.TabIndex = 4;
            this.TDateTaVn.TypeAll = fensaro.TypeAll.ShamsiDate;
            this.TDateTaVn.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX55
            // 
            this.labelX55.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX55.AutoSize = true;
            this.labelX55.BackColor = System.Drawing.Color.Transparent;
            this.labelX55.Location = new System.Drawing.Point(357, 63);
            this.labelX55.Name = "labelX55";
            this.labelX55.Size = new System.Drawing.Size(53, 15);
            this.labelX55.TabIndex = 319;
            this.labelX55.Text = "تاریخ اجرا از";
            // 
            // CoVn
            // 
            this.CoVn.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.CoVn.DisplayMember = "Text";
            this.CoVn.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoVn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoVn.FormattingEnabled = true;
            this.CoVn.ItemHeight = 14;
            this.CoVn.Items.AddRange(new object[] {
            this.comboItem61,
            this.comboItem62,
            this.comboItem63,
            this.comboItem76});
            this.CoVn.Location = new System.Drawing.Point(442, 34);
            this.CoVn.Name = "CoVn";
            this.CoVn.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoVn.Size = new System.Drawing.Size(401, 20);
            this.CoVn.TabIndex = 1;
            this.CoVn.KeyDown += new System.Windows.Forms.KeyEventHandler(this.CoVn_KeyDown);
            // 
            // comboItem61
            // 
            this.comboItem61.Text = "وانت، نیسان، تریلی با تراکتور";
            this.comboItem61.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem61.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem62
            // 
            this.comboItem62.Text = "خاور، کمپرسی تک\r\n";
            this.comboItem62.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem62.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem63
            // 
            this.comboItem63.Text = "کمپرسی ده چرخ و بالاتر\r\n";
            this.comboItem63.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem63.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem76
            // 
            this.comboItem76.Text = "تن";
            this.comboItem76.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem76.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX56
            // 
            this.labelX56.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX56.AutoSize = true;
            this.labelX56.BackColor = System.Drawing.Color.Transparent;
            this.labelX56.Location = new System.Drawing.Point(849, 36);
            this.labelX56.Name = "labelX56";
            this.labelX56.Size = new System.Drawing.Size(74, 15);
            this.labelX56.TabIndex = 317;
            this.labelX56.Text = "نوع وسایط نقلیه";
            // 
            // TDateAsVn
            // 
            this.TDateAsVn.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateAsVn.BackColor = System.Drawing.Color.White;
            this.TDateAsVn.Border.Class = "TextBoxBorder";
            this.TDateAsVn.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateAsVn.Location = new System.Drawing.Point(268, 61);
            this.TDateAsVn.MaxLength = 10;
            this.TDateAsVn.Name = "TDateAsVn";
            this.TDateAsVn.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TDateAsVn.Size = new System.Drawing.Size(83, 20);
            this.TDateAsVn.TabIndex = 3;
            this.TDateAsVn.TypeAll = fensaro.TypeAll.ShamsiDate;
            this.TDateAsVn.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // TSharhVn
            // 
            this.TSharhVn.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharhVn.BackColor = System.Drawing.Color.White;
            this.TSharhVn.Border.Class = "TextBoxBorder";
            this.TSharhVn.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharhVn.Location = new System.Drawing.Point(103, 88);
            this.TSharhVn.MaxLength = 150;
            this.TSharhVn.Name = "TSharhVn";
            this.TSharhVn.NoeEjbariAll = fensaro.NoeEjbariAll.Ejbari;
            this.TSharhVn.Size = new System.Drawing.Size(740, 20);
            this.TSharhVn.TabIndex = 315;
        }

        #endregion
    }
}
