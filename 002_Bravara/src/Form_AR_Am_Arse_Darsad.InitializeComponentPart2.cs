/*
 * Sets the position, style and parent panel of the form's tab pages, grids, inputs and labels.
 */
using Janus.Windows.GridEX;
using System.Drawing;
using System.Windows.Forms;
using fensaro;
using DevComponents.DotNetBar;
using System.Collections.Generic;

namespace Bravara
{
    public partial class Form_AR_Am_Arse_Darsad : Form
    {
        #region Code By DesigNER
        /// <summary>
        /// Grid column layouts load from resources, and tab panels and tab items reference each
        /// other.
        /// </summary>
        private void InitializeComponentPart2()
        {
            GridEXLayout gridEX1_DesignTimeLayout = new GridEXLayout();
            GridEXLayout gridEX9_DesignTimeLayout = new GridEXLayout();
            GridEXLayout gridEX10_DesignTimeLayout = new GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form_AR_Am_Arse_Darsad));

            
            comboItem19.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem19.TextLineAlignment = System.Drawing.StringAlignment.Far;

            comboItem20.Text = "پارکینگ";
            comboItem20.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem20.TextLineAlignment = System.Drawing.StringAlignment.Far;

            comboItem21.Text = "سایر";
            comboItem21.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem21.TextLineAlignment = System.Drawing.StringAlignment.Far;


            
            // 
            // labelX36
            // 
            this.labelX36.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX36.AutoSize = true;
            this.labelX36.BackColor = System.Drawing.Color.Transparent;
            this.labelX36.Location = new System.Drawing.Point(832, 483);
            this.labelX36.Name = "labelX36";
            this.labelX36.Size = new System.Drawing.Size(60, 16);
            this.labelX36.TabIndex = 256;
            this.labelX36.Text = "کاربری فعلی";
            // 
            // textboxX_fensaro30
            // 
            this.textboxX_fensaro30.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro30.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.textboxX_fensaro30.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro30.Enabled = false;
            this.textboxX_fensaro30.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro30.Location = new System.Drawing.Point(275, 510);
            this.textboxX_fensaro30.MaxLength = 150;
            this.textboxX_fensaro30.Name = "textboxX_fensaro30";
            this.textboxX_fensaro30.Size = new System.Drawing.Size(83, 21);
            this.textboxX_fensaro30.TabIndex = 254;
            this.textboxX_fensaro30.TypeAll = fensaro.TypeAll.Number_Zarib;
            // 
            // 
            // 
            this.textboxX_fensaro30.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro31
            // 
            this.textboxX_fensaro31.Anchor = System.Windows.Forms.AnchorStyles.None;
            // 
            // 
            // 
            this.textboxX_fensaro31.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro31.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro31.Location = new System.Drawing.Point(86, 537);
            this.textboxX_fensaro31.MaxLength = 150;
            this.textboxX_fensaro31.Name = "textboxX_fensaro31";
            this.textboxX_fensaro31.Size = new System.Drawing.Size(740, 21);
            this.textboxX_fensaro31.TabIndex = 252;
            this.textboxX_fensaro31.TypeAll = fensaro.TypeAll.Web_Names;
            // 
            // 
            // 
            this.textboxX_fensaro31.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX38
            // 
            this.labelX38.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX38.AutoSize = true;
            this.labelX38.BackColor = System.Drawing.Color.Transparent;
            this.labelX38.Location = new System.Drawing.Point(867, 537);
            this.labelX38.Name = "labelX38";
            this.labelX38.Size = new System.Drawing.Size(25, 16);
            this.labelX38.TabIndex = 251;
            this.labelX38.Text = "شرح";
            // 
            // tabItem8
            // 
            this.tabItem8.AttachedControl = this.tabControlPanel8;
            this.tabItem8.Name = "tabItem8";
            this.tabItem8.Text = "تغییر کاربری اراضی";
            // 
            // tabControlPanel13
            // 
            this.tabControlPanel13.Controls.Add(this.textboxX_fensaro52);
            this.tabControlPanel13.Controls.Add(this.labelX63);
            this.tabControlPanel13.Controls.Add(this.gridEX10);
            this.tabControlPanel13.Controls.Add(this.textboxX_fensaro46);
            this.tabControlPanel13.Controls.Add(this.labelX56);
            this.tabControlPanel13.Controls.Add(this.labelX57);
            this.tabControlPanel13.Controls.Add(this.textboxX_fensaro47);
            this.tabControlPanel13.Controls.Add(this.textboxX_fensaro48);
            this.tabControlPanel13.Controls.Add(this.labelX58);
            this.tabControlPanel13.Controls.Add(this.textboxX_fensaro49);
            this.tabControlPanel13.Controls.Add(this.labelX59);
            this.tabControlPanel13.Controls.Add(this.textboxX_fensaro50);
            this.tabControlPanel13.Controls.Add(this.labelX60);
            this.tabControlPanel13.Controls.Add(this.textboxX_fensaro51);
            this.tabControlPanel13.Controls.Add(this.labelX61);
            this.tabControlPanel13.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel13.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel13.Name = "tabControlPanel13";
            this.tabControlPanel13.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel13.Size = new System.Drawing.Size(1014, 570);
            // 
            // 
            // 
            this.tabControlPanel13.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel13.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel13.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel13.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel13.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel13.Style.GradientAngle = 90;
            this.tabControlPanel13.TabIndex = 11;
            this.tabControlPanel13.TabItem = this.tabItem13;
            // 
            // textboxX_fensaro52
            // 
            this.textboxX_fensaro52.Anchor = System.Windows.Forms.AnchorStyles.None;
            // 
            // 
            // 
            this.textboxX_fensaro52.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro52.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro52.Location = new System.Drawing.Point(193, 510);
            this.textboxX_fensaro52.MaxLength = 150;
            this.textboxX_fensaro52.Name = "textboxX_fensaro52";
            this.textboxX_fensaro52.Size = new System.Drawing.Size(154, 21);
            this.textboxX_fensaro52.TabIndex = 317;
            this.textboxX_fensaro52.TypeAll = fensaro.TypeAll.Number_Zarib;
            // 
            // 
            // 
            this.textboxX_fensaro52.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX63
            // 
            this.labelX63.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX63.AutoSize = true;
            this.labelX63.BackColor = System.Drawing.Color.Transparent;
            this.labelX63.Location = new System.Drawing.Point(357, 511);
            this.labelX63.Name = "labelX63";
            this.labelX63.Size = new System.Drawing.Size(147, 16);
            this.labelX63.TabIndex = 316;
            this.labelX63.Text = "مبلغ جریمه بدون مجوز  هر اصله";
            // 
            // gridEX10
            // 
            this.gridEX10.AlternatingColors = true;
            this.gridEX10.BackColor = System.Drawing.Color.WhiteSmoke;
            gridEX10_DesignTimeLayout.LayoutString = resources.GetString("gridEX10_DesignTimeLayout.LayoutString");
            this.gridEX10.DesignTimeLayout = gridEX10_DesignTimeLayout;
            this.gridEX10.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridEX10.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.gridEX10.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX10.GroupByBoxVisible = false;
            this.gridEX10.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.gridEX10.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.gridEX10.Location = new System.Drawing.Point(12, 0);
            this.gridEX10.Name = "gridEX10";
            this.gridEX10.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX10.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX10.ScrollBarWidth = 17;
            this.gridEX10.Size = new System.Drawing.Size(990, 470);
            this.gridEX10.TabIndex = 315;
            this.gridEX10.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            // 
            // textboxX_fensaro46
            // 
            this.textboxX_fensaro46.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro46.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.textboxX_fensaro46.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro46.Enabled = false;
            this.textboxX_fensaro46.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro46.Location = new System.Drawing.Point(518, 483);
            this.textboxX_fensaro46.MaxLength = 150;
            this.textboxX_fensaro46.Name = "textboxX_fensaro46";
            this.textboxX_fensaro46.Size = new System.Drawing.Size(78, 21);
            this.textboxX_fensaro46.TabIndex = 255;
            this.textboxX_fensaro46.TypeAll = fensaro.TypeAll.Number_Zarib;
            // 
            // 
            // 
            this.textboxX_fensaro46.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX56
            // 
            this.labelX56.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX56.AutoSize = true;
            this.labelX56.BackColor = System.Drawing.Color.Transparent;
            this.labelX56.Location = new System.Drawing.Point(602, 483);
            this.labelX56.Name = "labelX56";
            this.labelX56.Size = new System.Drawing.Size(54, 16);
            this.labelX56.TabIndex = 254;
            this.labelX56.Text = "تاریخ اجرا تا";
            // 
            // labelX57
            // 
            this.labelX57.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX57.AutoSize = true;
            this.labelX57.BackColor = System.Drawing.Color.Transparent;
            this.labelX57.Location = new System.Drawing.Point(772, 483);
            this.labelX57.Name = "labelX57";
            this.labelX57.Size = new System.Drawing.Size(54, 16);
            this.labelX57.TabIndex = 253;
            this.labelX57.Text = "تاریخ اجرا از";
            // 
            // textboxX_fensaro47
            // 
            this.textboxX_fensaro47.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro47.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.textboxX_fensaro47.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro47.Enabled = false;
            this.textboxX_fensaro47.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro47.Location = new System.Drawing.Point(680, 483);
            this.textboxX_fensaro47.MaxLength = 150;
            this.textboxX_fensaro47.Name = "textboxX_fensaro47";
            this.textboxX_fensaro47.Size = new System.Drawing.Size(78, 21);
            this.textboxX_fensaro47.TabIndex = 252;
            this.textboxX_fensaro47.TypeAll = fensaro.TypeAll.Number_Zarib;
            // 
            // 
            // 
            this.textboxX_fensaro47.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro48
            // 
            this.textboxX_fensaro48.Anchor = System.Windows.Forms.AnchorStyles.None;
            // 
            // 
            // 
            this.textboxX_fensaro48.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro48.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro48.Location = new System.Drawing.Point(193, 483);
            this.textboxX_fensaro48.MaxLength = 150;
            this.textboxX_fensaro48.Name = "textboxX_fensaro48";
            this.textboxX_fensaro48.Size = new System.Drawing.Size(63, 21);
            this.textboxX_fensaro48.TabIndex = 251;
            this.textboxX_fensaro48.TypeAll = fensaro.TypeAll.Number_English;
            // 
            // 
            // 
            this.textboxX_fensaro48.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX58
            // 
            this.labelX58.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX58.AutoSize = true;
            this.labelX58.BackColor = System.Drawing.Color.Transparent;
            this.labelX58.Location = new System.Drawing.Point(262, 483);
            this.labelX58.Name = "labelX58";
            this.labelX58.Size = new System.Drawing.Size(9, 16);
            this.labelX58.TabIndex = 250;
            this.labelX58.Text = "تا";
            // 
            // textboxX_fensaro49
            // 
            this.textboxX_fensaro49.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro49.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.textboxX_fensaro49.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro49.Enabled = false;
            this.textboxX_fensaro49.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro49.Location = new System.Drawing.Point(284, 483);
            this.textboxX_fensaro49.MaxLength = 150;
            this.textboxX_fensaro49.Name = "textboxX_fensaro49";
            this.textboxX_fensaro49.Size = new System.Drawing.Size(63, 21);
            this.textboxX_fensaro49.TabIndex = 249;
            this.textboxX_fensaro49.TypeAll = fensaro.TypeAll.Number_English;
            // 
            // 
            // 
            this.textboxX_fensaro49.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX59
            // 
            this.labelX59.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX59.AutoSize = true;
            this.labelX59.BackColor = System.Drawing.Color.Transparent;
            this.labelX59.Location = new System.Drawing.Point(356, 483);
            this.labelX59.Name = "labelX59";
            this.labelX59.Size = new System.Drawing.Size(148, 16);
            this.labelX59.TabIndex = 248;
            this.labelX59.Text = "محیط بن درخت به سانتی متر از";
            // 
            // textboxX_fensaro50
            // 
            this.textboxX_fensaro50.Anchor = System.Windows.Forms.AnchorStyles.None;
            // 
            // 
            // 
            this.textboxX_fensaro50.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro50.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro50.Location = new System.Drawing.Point(193, 537);
            this.textboxX_fensaro50.MaxLength = 150;
            this.textboxX_fensaro50.Name = "textboxX_fensaro50";
            this.textboxX_fensaro50.Size = new System.Drawing.Size(565, 21);
            this.textboxX_fensaro50.TabIndex = 247;
            this.textboxX_fensaro50.TypeAll = fensaro.TypeAll.Web_Names;
            // 
            // 
            // 
            this.textboxX_fensaro50.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX60
            // 
            this.labelX60.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX60.AutoSize = true;
            this.labelX60.BackColor = System.Drawing.Color.Transparent;
            this.labelX60.Location = new System.Drawing.Point(801, 537);
            this.labelX60.Name = "labelX60";
            this.labelX60.Size = new System.Drawing.Size(25, 16);
            this.labelX60.TabIndex = 246;
            this.labelX60.Text = "شرح";
            // 
            // textboxX_fensaro51
            // 
            this.textboxX_fensaro51.Anchor = System.Windows.Forms.AnchorStyles.None;
            // 
            // 
            // 
            this.textboxX_fensaro51.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro51.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro51.Location = new System.Drawing.Point(518, 510);
            this.textboxX_fensaro51.MaxLength = 150;
            this.textboxX_fensaro51.Name = "textboxX_fensaro51";
            this.textboxX_fensaro51.Size = new System.Drawing.Size(240, 21);
            this.textboxX_fensaro51.TabIndex = 245;
            this.textboxX_fensaro51.TypeAll = fensaro.TypeAll.Number_Zarib;
            // 
            // 
            // 
            this.textboxX_fensaro51.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX61
            // 
            this.labelX61.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX61.AutoSize = true;
            this.labelX61.BackColor = System.Drawing.Color.Transparent;
            this.labelX61.Location = new System.Drawing.Point(764, 510);
            this.labelX61.Name = "labelX61";
            this.labelX61.Size = new System.Drawing.Size(62, 16);
            this.labelX61.TabIndex = 244;
            this.labelX61.Text = "مبلغ هر اصله";
            // 
            // tabItem13
            // 
            this.tabItem13.AttachedControl = this.tabControlPanel13;
            this.tabItem13.Name = "tabItem13";
            this.tabItem13.Text = "قطع درختان- نمونه";
            // 
            // tabControlPanel1
            // 
            this.tabControlPanel1.Controls.Add(this.gridEX1);
            this.tabControlPanel1.Controls.Add(this.tabControl2);
            this.tabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel1.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel1.Name = "tabControlPanel1";
            this.tabControlPanel1.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel1.Size = new System.Drawing.Size(1014, 570);
            // 
            // 
            // 
            this.tabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel1.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel1.Style.GradientAngle = 90;
            this.tabControlPanel1.TabIndex = 1;
            this.tabControlPanel1.TabItem = this.tabItem1;

            this.gridEX1.AlternatingColors = true;
            this.gridEX1.BackColor = System.Drawing.Color.WhiteSmoke;
            gridEX1_DesignTimeLayout.LayoutString = resources.GetString("gridEX1_DesignTimeLayout.LayoutString");
            this.gridEX1.DesignTimeLayout = gridEX1_DesignTimeLayout;
            this.gridEX1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.gridEX1.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridEX1.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.gridEX1.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX1.GroupByBoxVisible = false;
            this.gridEX1.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.gridEX1.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.gridEX1.Location = new System.Drawing.Point(1, 1);
            this.gridEX1.Name = "gridEX1";
            this.gridEX1.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX1.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX1.ScrollBarWidth = 17;
            this.gridEX1.Size = new System.Drawing.Size(1012, 435);
            this.gridEX1.TabIndex = 201;
            this.gridEX1.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            // 
            // tabControl2
            // 
            this.tabControl2.CanReorderTabs = true;

            this.tabControl2.Controls.Add(this.tabControlPanel3);
            this.tabControl2.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl2.Location = new System.Drawing.Point(1, 436);
            this.tabControl2.Name = "tabControl2";
            this.tabControl2.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl2.SelectedTabIndex = 0;
            this.tabControl2.Size = new System.Drawing.Size(1012, 133);
            this.tabControl2.TabIndex = 200;
            this.tabControl2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl2.Tabs.Add(this.tabItem3);
            this.tabControl2.TabsVisible = false;
            this.tabControl2.Text = "tabControl2";

            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro5);
            this.tabControlPanel3.Controls.Add(this.labelX1);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro4);
            this.tabControlPanel3.Controls.Add(this.labelX5);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro3);
            this.tabControlPanel3.Controls.Add(this.labelX3);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro10);
            this.tabControlPanel3.Controls.Add(this.textboxX_fensaro1);
            this.tabControlPanel3.Controls.Add(this.labelX15);
            this.tabControlPanel3.Controls.Add(this.labelX9);
            this.tabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel3.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel3.Name = "tabControlPanel3";
            this.tabControlPanel3.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel3.Size = new System.Drawing.Size(1012, 107);
            // 
            // 
            // 
            this.tabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel3.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel3.Style.GradientAngle = 90;
            this.tabControlPanel3.TabIndex = 1;
            this.tabControlPanel3.TabItem = this.tabItem3;
            // 
            // textboxX_fensaro5
            // 
            this.textboxX_fensaro5.Anchor = System.Windows.Forms.AnchorStyles.None;
            // 
            // 
            // 
            this.textboxX_fensaro5.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro5.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro5.Location = new System.Drawing.Point(103, 43);
            this.textboxX_fensaro5.MaxLength = 150;
            this.textboxX_fensaro5.Name = "textboxX_fensaro5";
            this.textboxX_fensaro5.Size = new System.Drawing.Size(94, 21);
            this.textboxX_fensaro5.TabIndex = 228;
            this.textboxX_fensaro5.TypeAll = fensaro.TypeAll.Price_Parakandeh;
            // 
            // 
            // 
            this.textboxX_fensaro5.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX1
            // 
            this.labelX1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX1.AutoSize = true;
            this.labelX1.BackColor = System.Drawing.Color.Transparent;
            this.labelX1.Location = new System.Drawing.Point(203, 44);
            this.labelX1.Name = "labelX1";
            this.labelX1.Size = new System.Drawing.Size(51, 16);
            this.labelX1.TabIndex = 227;
            this.labelX1.Text = "تاریخ اعتبار";
            // 
            // textboxX_fensaro4
            // 
            this.textboxX_fensaro4.Anchor = System.Windows.Forms.AnchorStyles.None;
            // 
            // 
            // 
            this.textboxX_fensaro4.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro4.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro4.Location = new System.Drawing.Point(401, 43);
            this.textboxX_fensaro4.MaxLength = 150;
            this.textboxX_fensaro4.Name = "textboxX_fensaro4";
            this.textboxX_fensaro4.Size = new System.Drawing.Size(94, 21);
            this.textboxX_fensaro4.TabIndex = 226;
            this.textboxX_fensaro4.TypeAll = fensaro.TypeAll.Price_Parakandeh;
            // 
            // 
            // 
            this.textboxX_fensaro4.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX5
            // 
            this.labelX5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX5.AutoSize = true;
            this.labelX5.BackColor = System.Drawing.Color.Transparent;
            this.labelX5.Location = new System.Drawing.Point(501, 44);
            this.labelX5.Name = "labelX5";
            this.labelX5.Size = new System.Drawing.Size(44, 16);
            this.labelX5.TabIndex = 225;
            this.labelX5.Text = "تاریخ اجرا";
            // 
            // textboxX_fensaro3
            // 
            this.textboxX_fensaro3.Anchor = System.Windows.Forms.AnchorStyles.None;
            // 
            // 
            // 
            this.textboxX_fensaro3.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro3.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro3.Location = new System.Drawing.Point(761, 43);
            this.textboxX_fensaro3.MaxLength = 150;
            this.textboxX_fensaro3.Name = "textboxX_fensaro3";
            this.textboxX_fensaro3.Size = new System.Drawing.Size(94, 21);
            this.textboxX_fensaro3.TabIndex = 224;
            this.textboxX_fensaro3.TypeAll = fensaro.TypeAll.English_Number;
            // 
            // 
            // 
            this.textboxX_fensaro3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX3
            // 
            this.labelX3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX3.AutoSize = true;
            this.labelX3.BackColor = System.Drawing.Color.Transparent;
            this.labelX3.Location = new System.Drawing.Point(861, 44);
            this.labelX3.Name = "labelX3";
            this.labelX3.Size = new System.Drawing.Size(50, 16);
            this.labelX3.TabIndex = 223;
            this.labelX3.Text = "تاریخ صدور";
            // 
            // textboxX_fensaro10
            // 
            this.textboxX_fensaro10.Anchor = System.Windows.Forms.AnchorStyles.None;
            // 
            // 
            // 
            this.textboxX_fensaro10.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro10.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro10.Location = new System.Drawing.Point(103, 17);
            this.textboxX_fensaro10.MaxLength = 150;
            this.textboxX_fensaro10.Name = "textboxX_fensaro10";
            this.textboxX_fensaro10.Size = new System.Drawing.Size(752, 21);
            this.textboxX_fensaro10.TabIndex = 222;
            this.textboxX_fensaro10.TypeAll = fensaro.TypeAll.Start03_Number;
            // 
            // 
            // 
            this.textboxX_fensaro10.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro1
            // 
            this.textboxX_fensaro1.Anchor = System.Windows.Forms.AnchorStyles.None;
            // 
            // 
            // 
            this.textboxX_fensaro1.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro1.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro1.Location = new System.Drawing.Point(103, 69);
            this.textboxX_fensaro1.MaxLength = 150;
            this.textboxX_fensaro1.Name = "textboxX_fensaro1";
            this.textboxX_fensaro1.Size = new System.Drawing.Size(752, 21);
            this.textboxX_fensaro1.TabIndex = 216;
            this.textboxX_fensaro1.TypeAll = fensaro.TypeAll.Web_Names;
            // 
            // 
            // 
            this.textboxX_fensaro1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX15
            // 
            this.labelX15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX15.AutoSize = true;
            this.labelX15.BackColor = System.Drawing.Color.Transparent;
            this.labelX15.Location = new System.Drawing.Point(894, 18);
            this.labelX15.Name = "labelX15";
            this.labelX15.Size = new System.Drawing.Size(15, 16);
            this.labelX15.TabIndex = 221;
            this.labelX15.Text = "نام";
            // 
            // labelX9
            // 
            this.labelX9.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.Location = new System.Drawing.Point(885, 70);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new System.Drawing.Size(25, 16);
            this.labelX9.TabIndex = 215;
            this.labelX9.Text = "شرح";
            // 
            // tabItem3
            // 
            this.tabItem3.AttachedControl = this.tabControlPanel3;
            this.tabItem3.Name = "tabItem3";
            this.tabItem3.Text = "لیست ضریب";
            // 
            // tabItem1
            // 
            this.tabItem1.AttachedControl = this.tabControlPanel1;
            this.tabItem1.Name = "tabItem1";
            this.tabItem1.Text = "لیست ضریب ";
            // 
            // tabControlPanel12
            // 
            this.tabControlPanel12.Controls.Add(this.gridEX9);
            this.tabControlPanel12.Controls.Add(this.labelX43);
            this.tabControlPanel12.Controls.Add(this.textboxX_fensaro42);
            this.tabControlPanel12.Controls.Add(this.labelX52);
            this.tabControlPanel12.Controls.Add(this.textboxX_fensaro43);
            this.tabControlPanel12.Controls.Add(this.labelX53);
            this.tabControlPanel12.Controls.Add(this.comboBoxEx8);
            this.tabControlPanel12.Controls.Add(this.labelX54);
            this.tabControlPanel12.Controls.Add(this.textboxX_fensaro44);
            this.tabControlPanel12.Controls.Add(this.textboxX_fensaro45);
            this.tabControlPanel12.Controls.Add(this.labelX55);
            this.tabControlPanel12.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel12.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel12.Name = "tabControlPanel12";
            this.tabControlPanel12.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel12.Size = new System.Drawing.Size(1014, 570);
            // 
            // 
            // 
            this.tabControlPanel12.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel12.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel12.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel12.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel12.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel12.Style.GradientAngle = 90;
            this.tabControlPanel12.TabIndex = 10;
            this.tabControlPanel12.TabItem = this.tabItem12;
            
            // 
            // gridEX9
            // 
            this.gridEX9.AlternatingColors = true;
            this.gridEX9.BackColor = System.Drawing.Color.WhiteSmoke;
            gridEX9_DesignTimeLayout.LayoutString = resources.GetString("gridEX9_DesignTimeLayout.LayoutString");
            this.gridEX9.DesignTimeLayout = gridEX9_DesignTimeLayout;
            this.gridEX9.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.gridEX9.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.gridEX9.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX9.GroupByBoxVisible = false;
            this.gridEX9.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.gridEX9.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.gridEX9.Location = new System.Drawing.Point(12, 7);
            this.gridEX9.Name = "gridEX9";
            this.gridEX9.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX9.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX9.ScrollBarWidth = 17;
            this.gridEX9.Size = new System.Drawing.Size(990, 470);
            this.gridEX9.TabIndex = 314;
            this.gridEX9.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010;
            // 
            // labelX43
            // 
            this.labelX43.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX43.AutoSize = true;
            this.labelX43.BackColor = System.Drawing.Color.Transparent;
            this.labelX43.Location = new System.Drawing.Point(192, 512);
            this.labelX43.Name = "labelX43";
            this.labelX43.Size = new System.Drawing.Size(54, 16);
            this.labelX43.TabIndex = 313;
            this.labelX43.Text = "تاریخ اجرا تا";
            // 
            // textboxX_fensaro42
            // 
            this.textboxX_fensaro42.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro42.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.textboxX_fensaro42.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro42.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro42.Location = new System.Drawing.Point(733, 510);
            this.textboxX_fensaro42.MaxLength = 150;
            this.textboxX_fensaro42.Name = "textboxX_fensaro42";
            this.textboxX_fensaro42.Size = new System.Drawing.Size(110, 21);
            this.textboxX_fensaro42.TabIndex = 312;
            this.textboxX_fensaro42.TypeAll = fensaro.TypeAll.Number_Zarib;
            // 
            // 
            // 
            this.textboxX_fensaro42.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX52
            // 
            this.labelX52.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX52.AutoSize = true;
            this.labelX52.BackColor = System.Drawing.Color.Transparent;
            this.labelX52.Location = new System.Drawing.Point(871, 512);
            this.labelX52.Name = "labelX52";
            this.labelX52.Size = new System.Drawing.Size(54, 16);
            this.labelX52.TabIndex = 311;
            this.labelX52.Text = "مبلغ جریمه";
            // 
            // textboxX_fensaro43
            // 
            this.textboxX_fensaro43.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro43.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.textboxX_fensaro43.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro43.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro43.Location = new System.Drawing.Point(103, 510);
            this.textboxX_fensaro43.MaxLength = 150;
            this.textboxX_fensaro43.Name = "textboxX_fensaro43";
            this.textboxX_fensaro43.Size = new System.Drawing.Size(83, 21);
            this.textboxX_fensaro43.TabIndex = 310;
            this.textboxX_fensaro43.TypeAll = fensaro.TypeAll.Number_Zarib;
            // 
            // 
            // 
            this.textboxX_fensaro43.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX53
            // 
            this.labelX53.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX53.AutoSize = true;
            this.labelX53.BackColor = System.Drawing.Color.Transparent;
            this.labelX53.Location = new System.Drawing.Point(357, 512);
            this.labelX53.Name = "labelX53";
            this.labelX53.Size = new System.Drawing.Size(54, 16);
            this.labelX53.TabIndex = 309;
            this.labelX53.Text = "تاریخ اجرا از";
            // 
            // comboBoxEx8
            // 
            this.comboBoxEx8.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx8.DisplayMember = "Text";
            this.comboBoxEx8.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx8.FormattingEnabled = true;
            this.comboBoxEx8.ItemHeight = 15;
            this.comboBoxEx8.Items.AddRange(new object[] {
            this.comboItem47,
            this.comboItem48,
            this.comboItem49});
            this.comboBoxEx8.Location = new System.Drawing.Point(442, 483);
            this.comboBoxEx8.Name = "comboBoxEx8";
            this.comboBoxEx8.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx8.Size = new System.Drawing.Size(401, 21);
            this.comboBoxEx8.TabIndex = 308;
            // 
            // comboItem47
            // 
            this.comboItem47.Text = "وانت، نیسان، تریلی با تراکتور";
            this.comboItem47.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem47.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem48
            // 
            this.comboItem48.Text = "خاور، کمپرسی تک\r\n";
            this.comboItem48.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem48.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem49
            // 
            this.comboItem49.Text = "کمپرسی ده چرخ و بالاتر\r\n";
            this.comboItem49.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem49.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX54
            // 
            this.labelX54.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX54.AutoSize = true;
            this.labelX54.BackColor = System.Drawing.Color.Transparent;
            this.labelX54.Location = new System.Drawing.Point(849, 485);
            this.labelX54.Name = "labelX54";
            this.labelX54.Size = new System.Drawing.Size(76, 16);
            this.labelX54.TabIndex = 307;
            this.labelX54.Text = "نوع وسایط نقلیه";
            // 
            // textboxX_fensaro44
            // 
            this.textboxX_fensaro44.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro44.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.textboxX_fensaro44.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro44.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro44.Location = new System.Drawing.Point(268, 510);
            this.textboxX_fensaro44.MaxLength = 150;
            this.textboxX_fensaro44.Name = "textboxX_fensaro44";
            this.textboxX_fensaro44.Size = new System.Drawing.Size(83, 21);
            this.textboxX_fensaro44.TabIndex = 306;
            this.textboxX_fensaro44.TypeAll = fensaro.TypeAll.Number_Zarib;
            // 
            // 
            // 
            this.textboxX_fensaro44.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro45
            // 
            this.textboxX_fensaro45.Anchor = System.Windows.Forms.AnchorStyles.None;
            // 
            // 
            // 
            this.textboxX_fensaro45.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro45.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro45.Location = new System.Drawing.Point(103, 537);
            this.textboxX_fensaro45.MaxLength = 150;
            this.textboxX_fensaro45.Name = "textboxX_fensaro45";
            this.textboxX_fensaro45.Size = new System.Drawing.Size(740, 21);
            this.textboxX_fensaro45.TabIndex = 305;
            this.textboxX_fensaro45.TypeAll = fensaro.TypeAll.Web_Names;
            // 
            // 
            // 
            this.textboxX_fensaro45.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX55
            // 
            this.labelX55.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX55.AutoSize = true;
            this.labelX55.BackColor = System.Drawing.Color.Transparent;
            this.labelX55.Location = new System.Drawing.Point(900, 539);
            this.labelX55.Name = "labelX55";
            this.labelX55.Size = new System.Drawing.Size(25, 16);
            this.labelX55.TabIndex = 304;
            this.labelX55.Text = "شرح";
            // 
            // tabItem12
            // 
            this.tabItem12.AttachedControl = this.tabControlPanel12;
            this.tabItem12.Name = "tabItem12";
            this.tabItem12.Text = "جریمه تخلیه نخاله";
            // 
            // tabControlPanel4
            // 
            this.tabControlPanel4.Controls.Add(this.tabControl3);
            this.tabControlPanel4.Controls.Add(this.gridEX4);
            this.tabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel4.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel4.Name = "tabControlPanel4";
            this.tabControlPanel4.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel4.Size = new System.Drawing.Size(1014, 570);
            // 
            // 
            // 
            this.tabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel4.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel4.Style.GradientAngle = 90;
            this.tabControlPanel4.TabIndex = 5;
            this.tabControlPanel4.TabItem = this.tabItem4;

            
            
            // 
            // tabControl3
            // 
            this.tabControl3.CanReorderTabs = true;
            this.tabControl3.Controls.Add(this.tabControlPanel7);
            this.tabControl3.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl3.Location = new System.Drawing.Point(1, 422);
            this.tabControl3.Name = "tabControl3";
            this.tabControl3.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl3.SelectedTabIndex = 0;
            this.tabControl3.Size = new System.Drawing.Size(1012, 147);
            this.tabControl3.TabIndex = 200;
            this.tabControl3.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox;
            this.tabControl3.Tabs.Add(this.tabItem7);
            this.tabControl3.TabsVisible = false;
            this.tabControl3.Text = "tabControl3";
            // 
            // tabControlPanel7
            // 
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro22);
            this.tabControlPanel7.Controls.Add(this.labelX27);
            this.tabControlPanel7.Controls.Add(this.labelX28);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro23);
            this.tabControlPanel7.Controls.Add(this.labelX21);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro17);
            this.tabControlPanel7.Controls.Add(this.labelX23);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro19);
            this.tabControlPanel7.Controls.Add(this.labelX24);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro20);
            this.tabControlPanel7.Controls.Add(this.labelX25);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro21);
            this.tabControlPanel7.Controls.Add(this.labelX26);
            this.tabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel7.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel7.Name = "tabControlPanel7";
            this.tabControlPanel7.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel7.Size = new System.Drawing.Size(1012, 121);
            // 
            // 
            // 
            this.tabControlPanel7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel7.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel7.Style.GradientAngle = 90;
            this.tabControlPanel7.TabIndex = 1;
            this.tabControlPanel7.TabItem = this.tabItem7;
            // 
            // textboxX_fensaro22
            // 
            this.textboxX_fensaro22.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro22.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.textboxX_fensaro22.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro22.Enabled = false;
            this.textboxX_fensaro22.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro22.Location = new System.Drawing.Point(205, 11);
            this.textboxX_fensaro22.MaxLength = 150;
            this.textboxX_fensaro22.Name = "textboxX_fensaro22";
            this.textboxX_fensaro22.Size = new System.Drawing.Size(110, 21);
            this.textboxX_fensaro22.TabIndex = 243;
            this.textboxX_fensaro22.TypeAll = fensaro.TypeAll.Number_Zarib;
            // 
            // 
            // 
            this.textboxX_fensaro22.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX27
            // 
            this.labelX27.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX27.AutoSize = true;
            this.labelX27.BackColor = System.Drawing.Color.Transparent;
            this.labelX27.Location = new System.Drawing.Point(343, 12);
            this.labelX27.Name = "labelX27";
            this.labelX27.Size = new System.Drawing.Size(54, 16);
            this.labelX27.TabIndex = 242;
            this.labelX27.Text = "تاریخ اجرا تا";
            // 
            // labelX28
            // 
            this.labelX28.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX28.AutoSize = true;
            this.labelX28.BackColor = System.Drawing.Color.Transparent;
            this.labelX28.Location = new System.Drawing.Point(792, 12);
            this.labelX28.Name = "labelX28";
            this.labelX28.Size = new System.Drawing.Size(54, 16);
            this.labelX28.TabIndex = 241;
            this.labelX28.Text = "تاریخ اجرا از";
            // 
            // textboxX_fensaro23
            // 
            this.textboxX_fensaro23.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro23.BackColor = System.Drawing.Color.White;
            // 
            // 
            // 
            this.textboxX_fensaro23.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro23.Enabled = false;
            this.textboxX_fensaro23.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro23.Location = new System.Drawing.Point(660, 11);
            this.textboxX_fensaro23.MaxLength = 150;
            this.textboxX_fensaro23.Name = "textboxX_fensaro23";
        }
        #endregion
    }
}
