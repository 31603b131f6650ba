/*
 * Lays out tab panels, grids and entry fields, loads grid layouts from resources, and attaches
 * event handlers.
 */
using fensaro;
using DevComponents.DotNetBar;
using Janus.Windows.GridEX;
using System;
using System.Data;
using System.Data.SqlClient;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_AR_Am_Arse_Darsad1 : System.Windows.Forms.Form
    {


        /// <summary>
        /// Every control field set here must already be constructed, or this throws
        /// NullReferenceException.
        /// </summary>
        private void InitializeComponentPart7()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_Am_Arse_Darsad1));
            Janus.Windows.GridEX.GridEXLayout DgPA_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout Dg14_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout DgDarsadParvaneQ_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout DgZaribOR_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.tabControlPanel11.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel11.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel11.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel11.Style.GradientAngle = 90;
            this.tabControlPanel11.TabIndex = 4;
            this.tabControlPanel11.TabItem = this.tabItem10;
            // tabControl5
            this.tabControl5.CanReorderTabs = false;
            this.tabControl5.CloseButtonOnTabsAlwaysDisplayed = false;
            this.tabControl5.Controls.Add(this.tabControlPanel12);
            this.tabControl5.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl5.Location = new System.Drawing.Point(1, 458);
            this.tabControl5.Name = "tabControl5";
            this.tabControl5.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl5.SelectedTabIndex = 0;
            this.tabControl5.Size = new System.Drawing.Size(1026, 168);
            this.tabControl5.TabIndex = 274;
            this.tabControl5.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl5.Tabs.Add(this.tabItem11);
            this.tabControl5.TabsVisible = false;
            this.tabControl5.Text = "tabControl5";
            // DgPA
            this.DgPA.AlternatingColors = true;
            this.DgPA.BackColor = System.Drawing.Color.WhiteSmoke;
            DgPA_DesignTimeLayout.LayoutString = resources.GetString("DgPA_DesignTimeLayout.LayoutString");
            this.DgPA.DesignTimeLayout = DgPA_DesignTimeLayout;
            this.DgPA.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgPA.FilterMode = Janus.Windows.GridEX.FilterMode.Manual;
            this.DgPA.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgPA.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgPA.GroupByBoxVisible = false;
            this.DgPA.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgPA.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgPA.Location = new System.Drawing.Point(1, 1);
            this.DgPA.Name = "DgPA";
            this.DgPA.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgPA.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgPA.ScrollBarWidth = 17;
            this.DgPA.Size = new System.Drawing.Size(1026, 625);
            this.DgPA.TabIndex = 200;
            this.DgPA.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgPA.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgPA_MouseUp);
            this.DgPA.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgPA_KeyUp);
            // tabItem10
            this.tabItem10.AttachedControl = this.tabControlPanel11;
            this.tabItem10.Name = "tabItem10";
            this.tabItem10.Text = "کارمزد پروانه المثنی";
            this.tabItem10.Visible = false;
            // tabControlPanel31
            this.tabControlPanel31.Controls.Add(this.Dg14);
            this.tabControlPanel31.Controls.Add(this.tabControl15);
            this.tabControlPanel31.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel31.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel31.Name = "tabControlPanel31";
            this.tabControlPanel31.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel31.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel31.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel31.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel31.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel31.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel31.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel31.Style.GradientAngle = 90;
            this.tabControlPanel31.TabIndex = 14;
            this.tabControlPanel31.TabItem = this.tabItem29;
            // Dg14
            this.Dg14.AlternatingColors = true;
            this.Dg14.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg14_DesignTimeLayout.LayoutString = resources.GetString("Dg14_DesignTimeLayout.LayoutString");
            this.Dg14.DesignTimeLayout = Dg14_DesignTimeLayout;
            this.Dg14.Dock = System.Windows.Forms.DockStyle.Fill;
            this.Dg14.FilterMode = Janus.Windows.GridEX.FilterMode.Manual;
            this.Dg14.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg14.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg14.GroupByBoxVisible = false;
            this.Dg14.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg14.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg14.Location = new System.Drawing.Point(1, 1);
            this.Dg14.Name = "Dg14";
            this.Dg14.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg14.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg14.ScrollBarWidth = 17;
            this.Dg14.Size = new System.Drawing.Size(1026, 457);
            this.Dg14.TabIndex = 353;
            this.Dg14.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.Dg14.MouseUp += new System.Windows.Forms.MouseEventHandler(this.Dg14_MouseUp);
            this.Dg14.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg14_KeyUp);
            // tabControl15
            this.tabControl15.CanReorderTabs = false;
            this.tabControl15.CloseButtonOnTabsAlwaysDisplayed = false;
            this.tabControl15.Controls.Add(this.tabControlPanel33);
            this.tabControl15.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl15.Location = new System.Drawing.Point(1, 458);
            this.tabControl15.Name = "tabControl15";
            this.tabControl15.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl15.SelectedTabIndex = 0;
            this.tabControl15.Size = new System.Drawing.Size(1026, 168);
            this.tabControl15.TabIndex = 352;
            this.tabControl15.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl15.Tabs.Add(this.tabItem31);
            this.tabControl15.TabsVisible = false;
            this.tabControl15.Text = "tabControl15";
            // tabControlPanel33
            this.tabControlPanel33.Controls.Add(this.TSharh14);
            this.tabControlPanel33.Controls.Add(this.Tzarib14);
            this.tabControlPanel33.Controls.Add(this.TDateTa14);
            this.tabControlPanel33.Controls.Add(this.TMetraShTa14);
            this.tabControlPanel33.Controls.Add(this.labelX93);
            this.tabControlPanel33.Controls.Add(this.TMetraShAs14);
            this.tabControlPanel33.Controls.Add(this.labelX94);
            this.tabControlPanel33.Controls.Add(this.labelX85);
            this.tabControlPanel33.Controls.Add(this.labelX90);
            this.tabControlPanel33.Controls.Add(this.TDateAs14);
            this.tabControlPanel33.Controls.Add(this.labelX91);
            this.tabControlPanel33.Controls.Add(this.labelX92);
            this.tabControlPanel33.Controls.Add(this.TId14);
            this.tabControlPanel33.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel33.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel33.Name = "tabControlPanel33";
            this.tabControlPanel33.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel33.Size = new System.Drawing.Size(1026, 142);
            this.tabControlPanel33.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel33.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel33.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel33.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel33.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel33.Style.GradientAngle = 90;
            this.tabControlPanel33.TabIndex = 1;
            this.tabControlPanel33.TabItem = this.tabItem31;
            this.tabControlPanel33.Click += new System.EventHandler(this.tabControlPanel33_Click);
            // TSharh14
            this.TSharh14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh14.BackColor = System.Drawing.Color.White;
            this.TSharh14.Border.Class = "TextBoxBorder";
            this.TSharh14.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharh14.Location = new System.Drawing.Point(200, 86);
            this.TSharh14.MaxLength = 150;
            this.TSharh14.Name = "TSharh14";
            this.TSharh14.NoeEjbariAll = fensaro.NoeEjbariAll.TextBox;
            this.TSharh14.Size = new System.Drawing.Size(569, 20);
            this.TSharh14.TabIndex = 364;
            this.TSharh14.TypeAll = fensaro.TypeAll.Any;
            this.TSharh14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.TSharh14.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh14_KeyDown);
            // Tzarib14
            this.Tzarib14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Tzarib14.BackColor = System.Drawing.Color.LemonChiffon;
            this.Tzarib14.Border.Class = "TextBoxBorder";
            this.Tzarib14.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.Tzarib14.Location = new System.Drawing.Point(201, 57);
            this.Tzarib14.MaxLength = 6;
            this.Tzarib14.Name = "Tzarib14";
            this.Tzarib14.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxNumeric;
            this.Tzarib14.Size = new System.Drawing.Size(78, 20);
            this.Tzarib14.TabIndex = 363;
            this.Tzarib14.TypeAll = fensaro.TypeAll.Any;
            this.Tzarib14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.Tzarib14.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.Tzarib14_KeyPress);
            // TDateTa14
            this.TDateTa14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateTa14.BackColor = System.Drawing.Color.White;
            this.TDateTa14.Border.Class = "TextBoxBorder";
            this.TDateTa14.Enabled = false;
            this.TDateTa14.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateTa14.Location = new System.Drawing.Point(200, 31);
            this.TDateTa14.MaxLength = 10;
            this.TDateTa14.Name = "TDateTa14";
            this.TDateTa14.NoeEjbariAll = fensaro.NoeEjbariAll.TextBox;
            this.TDateTa14.Size = new System.Drawing.Size(78, 20);
            this.TDateTa14.TabIndex = 2;
            this.TDateTa14.TypeAll = fensaro.TypeAll.PDate;
            this.TDateTa14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            // TMetraShTa14
            this.TMetraShTa14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMetraShTa14.BackColor = System.Drawing.Color.LemonChiffon;
            this.TMetraShTa14.Border.Class = "TextBoxBorder";
            this.TMetraShTa14.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMetraShTa14.Location = new System.Drawing.Point(529, 56);
            this.TMetraShTa14.MaxLength = 6;
            this.TMetraShTa14.Name = "TMetraShTa14";
            this.TMetraShTa14.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxNumeric;
            this.TMetraShTa14.Size = new System.Drawing.Size(78, 20);
            this.TMetraShTa14.TabIndex = 4;
            this.TMetraShTa14.TypeAll = fensaro.TypeAll.NumberC;
            this.TMetraShTa14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            // labelX93
            this.labelX93.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX93.AutoSize = true;
            this.labelX93.BackColor = System.Drawing.Color.Transparent;
            this.labelX93.Location = new System.Drawing.Point(613, 56);
            this.labelX93.Name = "labelX93";
            this.labelX93.Size = new System.Drawing.Size(9, 15);
            this.labelX93.TabIndex = 362;
            this.labelX93.Text = "تا";
            // TMetraShAs14
            this.TMetraShAs14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMetraShAs14.BackColor = System.Drawing.Color.LemonChiffon;
            this.TMetraShAs14.Border.Class = "TextBoxBorder";
            this.TMetraShAs14.Enabled = false;
            this.TMetraShAs14.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMetraShAs14.Location = new System.Drawing.Point(691, 56);
            this.TMetraShAs14.MaxLength = 6;
            this.TMetraShAs14.Name = "TMetraShAs14";
            this.TMetraShAs14.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxNumeric;
            this.TMetraShAs14.Size = new System.Drawing.Size(78, 20);
            this.TMetraShAs14.TabIndex = 3;
            this.TMetraShAs14.TypeAll = fensaro.TypeAll.NumberC;
            this.TMetraShAs14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            // labelX94
            this.labelX94.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX94.AutoSize = true;
            this.labelX94.BackColor = System.Drawing.Color.Transparent;
            this.labelX94.Location = new System.Drawing.Point(803, 57);
            this.labelX94.Name = "labelX94";
            this.labelX94.Size = new System.Drawing.Size(32, 15);
            this.labelX94.TabIndex = 361;
            this.labelX94.Text = "متراژ از";
            // labelX85
            this.labelX85.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX85.AutoSize = true;
            this.labelX85.BackColor = System.Drawing.Color.Transparent;
            this.labelX85.Location = new System.Drawing.Point(288, 30);
            this.labelX85.Name = "labelX85";
            this.labelX85.Size = new System.Drawing.Size(52, 15);
            this.labelX85.TabIndex = 354;
            this.labelX85.Text = "تاریخ اجرا تا";
            // labelX90
            this.labelX90.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX90.AutoSize = true;
            this.labelX90.BackColor = System.Drawing.Color.Transparent;
            this.labelX90.Location = new System.Drawing.Point(782, 30);
            this.labelX90.Name = "labelX90";
            this.labelX90.Size = new System.Drawing.Size(53, 15);
            this.labelX90.TabIndex = 353;
            this.labelX90.Text = "تاریخ اجرا از";
            // TDateAs14
            this.TDateAs14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateAs14.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDateAs14.Border.Class = "TextBoxBorder";
            this.TDateAs14.Enabled = false;
            this.TDateAs14.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDateAs14.Location = new System.Drawing.Point(691, 30);
            this.TDateAs14.MaxLength = 10;
            this.TDateAs14.Name = "TDateAs14";
            this.TDateAs14.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxNumeric;
            this.TDateAs14.Size = new System.Drawing.Size(78, 20);
            this.TDateAs14.TabIndex = 1;
            this.TDateAs14.TypeAll = fensaro.TypeAll.PDate;
            this.TDateAs14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            // labelX91
            this.labelX91.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX91.AutoSize = true;
            this.labelX91.BackColor = System.Drawing.Color.Transparent;
            this.labelX91.Location = new System.Drawing.Point(331, 56);
            this.labelX91.Name = "labelX91";
            this.labelX91.Size = new System.Drawing.Size(28, 15);
            this.labelX91.TabIndex = 350;
            this.labelX91.Text = "ضریب";
            // labelX92
            this.labelX92.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX92.AutoSize = true;
            this.labelX92.BackColor = System.Drawing.Color.Transparent;
            this.labelX92.Location = new System.Drawing.Point(811, 87);
            this.labelX92.Name = "labelX92";
            this.labelX92.Size = new System.Drawing.Size(24, 15);
            this.labelX92.TabIndex = 348;
            this.labelX92.Text = "شرح";
            // TId14
            this.TId14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId14.BackColor = System.Drawing.Color.White;
            this.TId14.Border.Class = "TextBoxBorder";
            this.TId14.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TId14.Location = new System.Drawing.Point(974, 4);
            this.TId14.MaxLength = 10;
            this.TId14.Name = "TId14";
            this.TId14.NoeEjbariAll = fensaro.NoeEjbariAll.TextBox;
            this.TId14.Size = new System.Drawing.Size(48, 20);
            this.TId14.TabIndex = 271;
            this.TId14.TypeAll = fensaro.TypeAll.NumberC;
            this.TId14.Visible = false;
            this.TId14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.TId14.TextChanged += new System.EventHandler(this.TId14_TextChanged);
            // tabItem31
            this.tabItem31.AttachedControl = this.tabControlPanel33;
            this.tabItem31.Name = "tabItem31";
            this.tabItem31.Text = "ضرایب";
            // tabItem29
            this.tabItem29.AttachedControl = this.tabControlPanel31;
            this.tabItem29.Name = "tabItem29";
            this.tabItem29.Text = "عوارض الحاق به محدوده روستا";
            // tabControlPanel34
            this.tabControlPanel34.Controls.Add(this.tabControl16);
            this.tabControlPanel34.Controls.Add(this.DgDarsadParvaneQ);
            this.tabControlPanel34.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel34.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel34.Name = "tabControlPanel34";
            this.tabControlPanel34.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel34.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel34.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel34.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel34.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel34.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel34.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel34.Style.GradientAngle = 90;
            this.tabControlPanel34.TabIndex = 15;
            this.tabControlPanel34.TabItem = this.tabItem32;
            // tabControl16
            this.tabControl16.CanReorderTabs = false;
            this.tabControl16.CloseButtonOnTabsAlwaysDisplayed = false;
            this.tabControl16.Controls.Add(this.tabControlPanel35);
            this.tabControl16.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl16.Location = new System.Drawing.Point(1, 458);
            this.tabControl16.Name = "tabControl16";
            this.tabControl16.SelectedTabFont = new System.Drawing.Font("Microsoft Sans Serif", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl16.SelectedTabIndex = 0;
            this.tabControl16.Size = new System.Drawing.Size(1026, 168);
            this.tabControl16.TabIndex = 273;
            this.tabControl16.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl16.Tabs.Add(this.tabItem33);
            this.tabControl16.TabsVisible = false;
            this.tabControl16.Text = "tabControl16";
            // tabControlPanel35
            this.tabControlPanel35.Controls.Add(this.TabageQ);
            this.tabControlPanel35.Controls.Add(this.labelX97);
            this.tabControlPanel35.Controls.Add(this.ArzeAzQ);
            this.tabControlPanel35.Controls.Add(this.ArzeTaQ);
            this.tabControlPanel35.Controls.Add(this.labelX95);
            this.tabControlPanel35.Controls.Add(this.labelX96);
            this.tabControlPanel35.Controls.Add(this.TIdQ);
            this.tabControlPanel35.Controls.Add(this.ZaribQ);
            this.tabControlPanel35.Controls.Add(this.labelX98);
            this.tabControlPanel35.Controls.Add(this.labelX99);
            this.tabControlPanel35.Controls.Add(this.SharhQ);
            this.tabControlPanel35.Controls.Add(this.DarsadQ);
            this.tabControlPanel35.Controls.Add(this.DateazQ);
            this.tabControlPanel35.Controls.Add(this.labelX102);
            this.tabControlPanel35.Controls.Add(this.labelX103);
            this.tabControlPanel35.Controls.Add(this.KarbariQ);
            this.tabControlPanel35.Controls.Add(this.labelX105);
            this.tabControlPanel35.Controls.Add(this.DatetaQ);
            this.tabControlPanel35.Controls.Add(this.labelX106);
            this.tabControlPanel35.Controls.Add(this.labelX107);
            this.tabControlPanel35.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel35.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel35.Name = "tabControlPanel35";
            this.tabControlPanel35.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel35.Size = new System.Drawing.Size(1026, 142);
            this.tabControlPanel35.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel35.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel35.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel35.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel35.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel35.Style.GradientAngle = 90;
            this.tabControlPanel35.TabIndex = 1;
            this.tabControlPanel35.TabItem = this.tabItem33;
            // TabageQ
            this.TabageQ.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TabageQ.BackColor = System.Drawing.Color.LemonChiffon;
            this.TabageQ.Border.Class = "TextBoxBorder";
            this.TabageQ.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TabageQ.Location = new System.Drawing.Point(46, 32);
            this.TabageQ.MaxLength = 100;
            this.TabageQ.Name = "TabageQ";
            this.TabageQ.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxNumeric;
            this.TabageQ.Size = new System.Drawing.Size(346, 20);
            this.TabageQ.TabIndex = 302;
            this.TabageQ.TypeAll = fensaro.TypeAll.Any;
            this.TabageQ.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            // labelX97
            this.labelX97.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX97.AutoSize = true;
            this.labelX97.BackColor = System.Drawing.Color.Transparent;
            this.labelX97.Location = new System.Drawing.Point(269, 61);
            this.labelX97.Name = "labelX97";
            this.labelX97.Size = new System.Drawing.Size(13, 15);
            this.labelX97.TabIndex = 310;
            this.labelX97.Text = "%";
            // ArzeAzQ
            this.ArzeAzQ.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ArzeAzQ.BackColor = System.Drawing.Color.LemonChiffon;
            this.ArzeAzQ.Border.Class = "TextBoxBorder";
            this.ArzeAzQ.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.ArzeAzQ.Location = new System.Drawing.Point(785, 84);
            this.ArzeAzQ.MaxLength = 5;
            this.ArzeAzQ.Name = "ArzeAzQ";
            this.ArzeAzQ.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxNumeric;
            this.ArzeAzQ.Size = new System.Drawing.Size(109, 20);
            this.ArzeAzQ.TabIndex = 307;
            this.ArzeAzQ.TypeAll = fensaro.TypeAll.NumberD;
            this.ArzeAzQ.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.ArzeAzQ.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.ArzeAzQ_KeyPress);
            // ArzeTaQ
            this.ArzeTaQ.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ArzeTaQ.BackColor = System.Drawing.Color.LemonChiffon;
            this.ArzeTaQ.Border.Class = "TextBoxBorder";
            this.ArzeTaQ.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.ArzeTaQ.Location = new System.Drawing.Point(445, 84);
            this.ArzeTaQ.MaxLength = 5;
            this.ArzeTaQ.Name = "ArzeTaQ";
            this.ArzeTaQ.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxNumeric;
            this.ArzeTaQ.Size = new System.Drawing.Size(110, 20);
            this.ArzeTaQ.TabIndex = 308;
            this.ArzeTaQ.TypeAll = fensaro.TypeAll.NumberD;
            this.ArzeTaQ.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.ArzeTaQ.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.ArzeTaQ_KeyPress);
            // labelX95
            this.labelX95.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX95.AutoSize = true;
            this.labelX95.BackColor = System.Drawing.Color.Transparent;
            this.labelX95.Location = new System.Drawing.Point(923, 86);
            this.labelX95.Name = "labelX95";
            this.labelX95.Size = new System.Drawing.Size(57, 15);
            this.labelX95.TabIndex = 273;
            this.labelX95.Text = "عرض معبر از";
            // labelX96
            this.labelX96.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX96.AutoSize = true;
            this.labelX96.BackColor = System.Drawing.Color.Transparent;
            this.labelX96.Location = new System.Drawing.Point(598, 86);
            this.labelX96.Name = "labelX96";
            this.labelX96.Size = new System.Drawing.Size(9, 15);
            this.labelX96.TabIndex = 275;
            this.labelX96.Text = "تا";
            // TIdQ
            this.TIdQ.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TIdQ.BackColor = System.Drawing.Color.White;
            this.TIdQ.Border.Class = "TextBoxBorder";
            this.TIdQ.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TIdQ.Location = new System.Drawing.Point(974, 4);
            this.TIdQ.MaxLength = 10;
            this.TIdQ.Name = "TIdQ";
            this.TIdQ.NoeEjbariAll = fensaro.NoeEjbariAll.TextBox;
            this.TIdQ.Size = new System.Drawing.Size(48, 20);
            this.TIdQ.TabIndex = 271;
            this.TIdQ.TypeAll = fensaro.TypeAll.NumberC;
            this.TIdQ.Visible = false;
            this.TIdQ.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.TIdQ.TextChanged += new System.EventHandler(this.TIdQ_TextChanged);
            // ZaribQ
            this.ZaribQ.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ZaribQ.BackColor = System.Drawing.Color.LemonChiffon;
            this.ZaribQ.Border.Class = "TextBoxBorder";
            this.ZaribQ.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.ZaribQ.Location = new System.Drawing.Point(46, 59);
            this.ZaribQ.MaxLength = 5;
            this.ZaribQ.Name = "ZaribQ";
            this.ZaribQ.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxNumeric;
            this.ZaribQ.Size = new System.Drawing.Size(110, 20);
            this.ZaribQ.TabIndex = 306;
            this.ZaribQ.TypeAll = fensaro.TypeAll.Any;
            this.ZaribQ.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.ZaribQ.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.ZaribQ_KeyPress);
            // labelX98
            this.labelX98.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX98.AutoSize = true;
            this.labelX98.BackColor = System.Drawing.Color.Transparent;
            this.labelX98.Location = new System.Drawing.Point(169, 58);
            this.labelX98.Name = "labelX98";
            this.labelX98.Size = new System.Drawing.Size(28, 15);
            this.labelX98.TabIndex = 270;
            this.labelX98.Text = "ضریب";
            // labelX99
            this.labelX99.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX99.AutoSize = true;
            this.labelX99.BackColor = System.Drawing.Color.Transparent;
            this.labelX99.Location = new System.Drawing.Point(956, 109);
            this.labelX99.Name = "labelX99";
            this.labelX99.Size = new System.Drawing.Size(24, 15);
            this.labelX99.TabIndex = 251;
            this.labelX99.Text = "شرح";
            // SharhQ
            this.SharhQ.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.SharhQ.BackColor = System.Drawing.Color.White;
            this.SharhQ.Border.Class = "TextBoxBorder";
            this.SharhQ.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.SharhQ.Location = new System.Drawing.Point(46, 108);
            this.SharhQ.MaxLength = 500;
            this.SharhQ.Name = "SharhQ";
            this.SharhQ.NoeEjbariAll = fensaro.NoeEjbariAll.TextBox;
            this.SharhQ.Size = new System.Drawing.Size(848, 20);
            this.SharhQ.TabIndex = 309;
            this.SharhQ.TypeAll = fensaro.TypeAll.Any;
            this.SharhQ.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            // DarsadQ
            this.DarsadQ.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.DarsadQ.BackColor = System.Drawing.Color.LemonChiffon;
            this.DarsadQ.Border.Class = "TextBoxBorder";
            this.DarsadQ.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.DarsadQ.Location = new System.Drawing.Point(286, 59);
            this.DarsadQ.MaxLength = 6;
            this.DarsadQ.Name = "DarsadQ";
            this.DarsadQ.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxNumeric;
            this.DarsadQ.Size = new System.Drawing.Size(106, 20);
            this.DarsadQ.TabIndex = 305;
            this.DarsadQ.TypeAll = fensaro.TypeAll.NumberD;
            this.DarsadQ.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            this.DarsadQ.KeyDown += new System.Windows.Forms.KeyEventHandler(this.DarsadQ_KeyDown);
            this.DarsadQ.Leave += new System.EventHandler(this.DarsadQ_Leave);
            this.DarsadQ.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.DarsadQ_KeyPress);
            // DateazQ
            this.DateazQ.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.DateazQ.BackColor = System.Drawing.Color.LemonChiffon;
            this.DateazQ.Border.Class = "TextBoxBorder";
            this.DateazQ.CausesValidation = false;
            this.DateazQ.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.DateazQ.Location = new System.Drawing.Point(785, 59);
            this.DateazQ.MaxLength = 10;
            this.DateazQ.Name = "DateazQ";
            this.DateazQ.NoeEjbariAll = fensaro.NoeEjbariAll.TextBoxNumeric;
            this.DateazQ.Size = new System.Drawing.Size(110, 20);
            this.DateazQ.TabIndex = 303;
            this.DateazQ.TypeAll = fensaro.TypeAll.PDate;
            this.DateazQ.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            // labelX102
            this.labelX102.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX102.AutoSize = true;
            this.labelX102.BackColor = System.Drawing.Color.Transparent;
            this.labelX102.Location = new System.Drawing.Point(398, 58);
            this.labelX102.Name = "labelX102";
            this.labelX102.Size = new System.Drawing.Size(25, 15);
            this.labelX102.TabIndex = 266;
            this.labelX102.Text = "درصد";
            // labelX103
            this.labelX103.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX103.AutoSize = true;
            this.labelX103.BackColor = System.Drawing.Color.Transparent;
            this.labelX103.Location = new System.Drawing.Point(949, 35);
            this.labelX103.Name = "labelX103";
            this.labelX103.Size = new System.Drawing.Size(31, 15);
            this.labelX103.TabIndex = 256;
            this.labelX103.Text = "کاربری";
            // KarbariQ
            this.KarbariQ.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.KarbariQ.DisplayMember = "Text";
            this.KarbariQ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.KarbariQ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.KarbariQ.FormattingEnabled = true;
            this.KarbariQ.ItemHeight = 14;
            this.KarbariQ.Items.AddRange(new object[] {
            this.comboItem75,
            this.comboItem77,
            this.comboItem78,
            this.comboItem79,
            this.comboItem80,
            this.comboItem81,
            this.comboItem82,
            this.comboItem83});
            this.KarbariQ.Location = new System.Drawing.Point(445, 34);
            this.KarbariQ.Name = "KarbariQ";
            this.KarbariQ.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.KarbariQ.Size = new System.Drawing.Size(450, 20);
            this.KarbariQ.TabIndex = 301;
            // comboItem75
            this.comboItem75.Text = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
            this.comboItem75.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem75.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem77
            this.comboItem77.Text = "مجتمع مسکونی (چند واحدی)";
            this.comboItem77.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem77.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem78
            this.comboItem78.Text = "تجاری، مجتمع تجاری متمرکز";
            this.comboItem78.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem78.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem79
            this.comboItem79.Text = "اداری";
            this.comboItem79.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem79.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem80
            this.comboItem80.Text = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
            this.comboItem80.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem80.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem81
            this.comboItem81.Text = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
            this.comboItem81.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem81.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem82
            this.comboItem82.Text = "کاربری صنعتی، صنعتی-تأسیساتی";
            this.comboItem82.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem82.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // comboItem83
            this.comboItem83.Text = "اصطبل، محل نگهداری دام، انبار، سایبان";
            this.comboItem83.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem83.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // labelX105
            this.labelX105.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX105.AutoSize = true;
            this.labelX105.BackColor = System.Drawing.Color.Transparent;
            this.labelX105.Location = new System.Drawing.Point(398, 34);
            this.labelX105.Name = "labelX105";
            this.labelX105.Size = new System.Drawing.Size(25, 15);
            this.labelX105.TabIndex = 258;
            this.labelX105.Text = "طبقه";
            // DatetaQ
            this.DatetaQ.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.DatetaQ.BackColor = System.Drawing.Color.White;
            this.DatetaQ.Border.Class = "TextBoxBorder";
            this.DatetaQ.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.DatetaQ.Location = new System.Drawing.Point(445, 59);
            this.DatetaQ.MaxLength = 10;
            this.DatetaQ.Name = "DatetaQ";
            this.DatetaQ.NoeEjbariAll = fensaro.NoeEjbariAll.TextBox;
            this.DatetaQ.Size = new System.Drawing.Size(110, 20);
            this.DatetaQ.TabIndex = 304;
            this.DatetaQ.TypeAll = fensaro.TypeAll.PDate;
            this.DatetaQ.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonInteractive;
            // labelX106
            this.labelX106.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX106.AutoSize = true;
            this.labelX106.BackColor = System.Drawing.Color.Transparent;
            this.labelX106.Location = new System.Drawing.Point(927, 58);
            this.labelX106.Name = "labelX106";
            this.labelX106.Size = new System.Drawing.Size(53, 15);
            this.labelX106.TabIndex = 260;
            this.labelX106.Text = "تاریخ اجرا از";
            // labelX107
            this.labelX107.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX107.AutoSize = true;
            this.labelX107.BackColor = System.Drawing.Color.Transparent;
            this.labelX107.Location = new System.Drawing.Point(598, 58);
            this.labelX107.Name = "labelX107";
            this.labelX107.Size = new System.Drawing.Size(9, 15);
            this.labelX107.TabIndex = 261;
            this.labelX107.Text = "تا";
            // tabItem33
            this.tabItem33.AttachedControl = this.tabControlPanel35;
            this.tabItem33.Name = "tabItem33";
            this.tabItem33.Text = "ضرایب";
            // DgDarsadParvaneQ
            this.DgDarsadParvaneQ.AlternatingColors = true;
            this.DgDarsadParvaneQ.BackColor = System.Drawing.Color.WhiteSmoke;
            DgDarsadParvaneQ_DesignTimeLayout.LayoutString = resources.GetString("DgDarsadParvaneQ_DesignTimeLayout.LayoutString");
            this.DgDarsadParvaneQ.DesignTimeLayout = DgDarsadParvaneQ_DesignTimeLayout;
            this.DgDarsadParvaneQ.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgDarsadParvaneQ.FilterMode = Janus.Windows.GridEX.FilterMode.Manual;
            this.DgDarsadParvaneQ.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.DgDarsadParvaneQ.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgDarsadParvaneQ.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.DgDarsadParvaneQ.GroupByBoxVisible = false;
            this.DgDarsadParvaneQ.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgDarsadParvaneQ.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgDarsadParvaneQ.Location = new System.Drawing.Point(1, 1);
            this.DgDarsadParvaneQ.Name = "DgDarsadParvaneQ";
            this.DgDarsadParvaneQ.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgDarsadParvaneQ.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgDarsadParvaneQ.ScrollBarWidth = 17;
            this.DgDarsadParvaneQ.Size = new System.Drawing.Size(1026, 625);
            this.DgDarsadParvaneQ.TabIndex = 272;
            this.DgDarsadParvaneQ.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgDarsadParvaneQ.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgDarsadParvaneQ_MouseUp);
            this.DgDarsadParvaneQ.KeyUp += new System.Windows.Forms.KeyEventHandler(this.DgDarsadParvaneQ_KeyUp);
            // tabItem32
            this.tabItem32.AttachedControl = this.tabControlPanel34;
            this.tabItem32.Name = "tabItem32";
            this.tabItem32.Text = "ضریب B صدور پروانه ساختمانی";
            // tabControlPanel36
            this.tabControlPanel36.Controls.Add(this.tabControlPanel37);
            this.tabControlPanel36.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel36.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel36.Name = "tabControlPanel36";
            this.tabControlPanel36.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel36.Size = new System.Drawing.Size(1028, 627);
            this.tabControlPanel36.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel36.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel36.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel36.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel36.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel36.Style.GradientAngle = 90;
            this.tabControlPanel36.TabIndex = 16;
            this.tabControlPanel36.TabItem = this.tabItem34;
            // tabControlPanel37
            this.tabControlPanel37.Controls.Add(this.DgZaribOR);
            this.tabControlPanel37.Controls.Add(this.tabControl17);
            this.tabControlPanel37.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel37.Location = new System.Drawing.Point(1, 1);
            this.tabControlPanel37.Name = "tabControlPanel37";
            this.tabControlPanel37.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel37.Size = new System.Drawing.Size(1026, 625);
            this.tabControlPanel37.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel37.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel37.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel37.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel37.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel37.Style.GradientAngle = 90;
            this.tabControlPanel37.TabIndex = 2;
            this.tabControlPanel37.TabItem = this.tabItem6;
            // DgZaribOR
            this.DgZaribOR.AlternatingColors = true;
            this.DgZaribOR.BackColor = System.Drawing.Color.WhiteSmoke;
            DgZaribOR_DesignTimeLayout.LayoutString = resources.GetString("DgZaribOR_DesignTimeLayout.LayoutString");
            this.DgZaribOR.DesignTimeLayout = DgZaribOR_DesignTimeLayout;
            this.DgZaribOR.Dock = System.Windows.Forms.DockStyle.Fill;
            this.DgZaribOR.FilterMode = Janus.Windows.GridEX.FilterMode.Manual;
            this.DgZaribOR.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.DgZaribOR.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.DgZaribOR.Font = new System.Drawing.Font("Tahoma", 8F);
            this.DgZaribOR.GroupByBoxVisible = false;
            this.DgZaribOR.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.DgZaribOR.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.DgZaribOR.Location = new System.Drawing.Point(1, 1);
            this.DgZaribOR.Name = "DgZaribOR";
            this.DgZaribOR.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.DgZaribOR.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.DgZaribOR.ScrollBarWidth = 17;
            this.DgZaribOR.Size = new System.Drawing.Size(1024, 470);
            this.DgZaribOR.TabIndex = 200;
            this.DgZaribOR.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.DgZaribOR.MouseUp += new System.Windows.Forms.MouseEventHandler(this.DgZaribOR_MouseUp);
            // tabControl17
            this.tabControl17.CanReorderTabs = true;
            this.tabControl17.Controls.Add(this.tabControlPanel38);
            this.tabControl17.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl17.Location = new System.Drawing.Point(1, 471);
            this.tabControl17.Name = "tabControl17";
            this.tabControl17.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F);
            this.tabControl17.SelectedTabIndex = 0;
            this.tabControl17.Size = new System.Drawing.Size(1024, 153);
        }

    }
}
