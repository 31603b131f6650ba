/*
 * Sets layout, tab order and Persian captions for the form's text boxes, combo boxes, tab pages
 * and grids, and loads each grid's column layout from the form's resources.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Text;
using System.Windows.Forms;
using System.Security.Cryptography;
using System.Xml.Serialization;
using DevComponents.DotNetBar.Rendering;
using DevComponents.DotNetBar;
using DevComponents.DotNetBar.Controls;
using Janus.Windows.GridEX.EditControls;
namespace Bravara
{
    public partial class Form_AR_Am_Arse_Darsad : Form
    {
        /// <summary>
        /// Grid layouts are read by resource keys built from each grid's name, so renaming a grid
        /// also requires renaming its resource entry.
        /// </summary>
        private void InitializeComponentPart3()
        {
            Janus.Windows.GridEX.GridEXLayout gridEX4_DesignTimeLayout_Reference_0 = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridEX2_DesignTimeLayout_Reference_0 = new Janus.Windows.GridEX.GridEXLayout();
            Janus.Windows.GridEX.GridEXLayout gridEX6_DesignTimeLayout_Reference_0 = new Janus.Windows.GridEX.GridEXLayout();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Bravara.Form_AR_Am_Arse_Darsad));
            this.textboxX_fensaro23.Size = new System.Drawing.Size(110, 21);
            this.textboxX_fensaro23.TabIndex = 240;
            this.textboxX_fensaro23.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro23.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.labelX21.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX21.AutoSize = true;
            this.labelX21.BackColor = System.Drawing.Color.Transparent;
            this.labelX21.Location = new System.Drawing.Point(205, 38);
            this.labelX21.Name = "labelX21";
            this.labelX21.Size = new System.Drawing.Size(20, 16);
            this.labelX21.TabIndex = 221;
            this.labelX21.Text = "ریال";
            this.textboxX_fensaro17.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro17.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro17.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro17.Location = new System.Drawing.Point(400, 37);
            this.textboxX_fensaro17.MaxLength = 150;
            this.textboxX_fensaro17.Name = "textboxX_fensaro17";
            this.textboxX_fensaro17.Size = new System.Drawing.Size(137, 21);
            this.textboxX_fensaro17.TabIndex = 220;
            this.textboxX_fensaro17.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro17.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.textboxX_fensaro17.WatermarkText = "متر مربع";
            this.labelX23.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX23.AutoSize = true;
            this.labelX23.BackColor = System.Drawing.Color.Transparent;
            this.labelX23.Location = new System.Drawing.Point(543, 38);
            this.labelX23.Name = "labelX23";
            this.labelX23.Size = new System.Drawing.Size(38, 16);
            this.labelX23.TabIndex = 219;
            this.labelX23.Text = "زیر بنا تا";
            this.textboxX_fensaro19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro19.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro19.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro19.Enabled = false;
            this.textboxX_fensaro19.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro19.Location = new System.Drawing.Point(633, 37);
            this.textboxX_fensaro19.MaxLength = 150;
            this.textboxX_fensaro19.Name = "textboxX_fensaro19";
            this.textboxX_fensaro19.Size = new System.Drawing.Size(137, 21);
            this.textboxX_fensaro19.TabIndex = 218;
            this.textboxX_fensaro19.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro19.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.textboxX_fensaro19.WatermarkText = "متر مربع";
            this.labelX24.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX24.AutoSize = true;
            this.labelX24.BackColor = System.Drawing.Color.Transparent;
            this.labelX24.Location = new System.Drawing.Point(806, 38);
            this.labelX24.Name = "labelX24";
            this.labelX24.Size = new System.Drawing.Size(38, 16);
            this.labelX24.TabIndex = 217;
            this.labelX24.Text = "زیر بنا از";
            this.textboxX_fensaro20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro20.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro20.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro20.Location = new System.Drawing.Point(205, 63);
            this.textboxX_fensaro20.MaxLength = 150;
            this.textboxX_fensaro20.Name = "textboxX_fensaro20";
            this.textboxX_fensaro20.Size = new System.Drawing.Size(565, 21);
            this.textboxX_fensaro20.TabIndex = 216;
            this.textboxX_fensaro20.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro20.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.labelX25.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX25.AutoSize = true;
            this.labelX25.BackColor = System.Drawing.Color.Transparent;
            this.labelX25.Location = new System.Drawing.Point(824, 64);
            this.labelX25.Name = "labelX25";
            this.labelX25.Size = new System.Drawing.Size(25, 16);
            this.labelX25.TabIndex = 215;
            this.labelX25.Text = "شرح";
            this.textboxX_fensaro21.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro21.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro21.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro21.Location = new System.Drawing.Point(230, 37);
            this.textboxX_fensaro21.MaxLength = 150;
            this.textboxX_fensaro21.Name = "textboxX_fensaro21";
            this.textboxX_fensaro21.Size = new System.Drawing.Size(85, 21);
            this.textboxX_fensaro21.TabIndex = 211;
            this.textboxX_fensaro21.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro21.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.labelX26.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX26.AutoSize = true;
            this.labelX26.BackColor = System.Drawing.Color.Transparent;
            this.labelX26.Location = new System.Drawing.Point(321, 38);
            this.labelX26.Name = "labelX26";
            this.labelX26.Size = new System.Drawing.Size(84, 16);
            this.labelX26.TabIndex = 209;
            this.labelX26.Text = "هزینه هر متر مربع";
            // 
            // tabItem7
            // 
            this.tabItem7.AttachedControl = this.tabControlPanel7;
            this.tabItem7.Name = "tabItem7";
            this.tabItem7.Text = "";
            // 
            // gridEX4
            // 
            this.gridEX4.AlternatingColors = true;
            this.gridEX4.BackColor = System.Drawing.Color.WhiteSmoke;
            gridEX4_DesignTimeLayout_Reference_0.LayoutString = resources.GetString("gridEX4_DesignTimeLayout.LayoutString");
            this.gridEX4.DesignTimeLayout = gridEX4_DesignTimeLayout_Reference_0;
            this.gridEX4.FilterMode = Janus.Windows.GridEX.FilterMode.Manual;
            this.gridEX4.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.gridEX4.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX4.GroupByBoxVisible = false;
            this.gridEX4.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.gridEX4.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.gridEX4.Location = new System.Drawing.Point(1, 4);
            this.gridEX4.Name = "gridEX4";
            this.gridEX4.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX4.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX4.ScrollBarWidth = 17;
            this.gridEX4.Size = new System.Drawing.Size(1012, 412);
            this.gridEX4.TabIndex = 199;
            this.gridEX4.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // tabItem4
            // 
            this.tabItem4.AttachedControl = this.tabControlPanel4;
            this.tabItem4.Name = "tabItem4";
            this.tabItem4.Text = "کارمزد پروانه المثنی";
            // 
            // tabControlPanel2
            // 
            this.tabControlPanel2.Controls.Add(this.textboxX_fensaro18);
            this.tabControlPanel2.Controls.Add(this.labelX22);
            this.tabControlPanel2.Controls.Add(this.textboxX_fensaro15);
            this.tabControlPanel2.Controls.Add(this.labelX19);
            this.tabControlPanel2.Controls.Add(this.textboxX_fensaro16);
            this.tabControlPanel2.Controls.Add(this.labelX20);
            this.tabControlPanel2.Controls.Add(this.textboxX_fensaro14);
            this.tabControlPanel2.Controls.Add(this.labelX10);
            this.tabControlPanel2.Controls.Add(this.textboxX_fensaro2);
            this.tabControlPanel2.Controls.Add(this.textboxX_fensaro13);
            this.tabControlPanel2.Controls.Add(this.labelX18);
            this.tabControlPanel2.Controls.Add(this.labelX17);
            this.tabControlPanel2.Controls.Add(this.comboBoxEx2);
            this.tabControlPanel2.Controls.Add(this.labelX16);
            this.tabControlPanel2.Controls.Add(this.comboBoxEx1);
            this.tabControlPanel2.Controls.Add(this.labelX14);
            this.tabControlPanel2.Controls.Add(this.comboBoxEx5);
            this.tabControlPanel2.Controls.Add(this.textboxX_fensaro11);
            this.tabControlPanel2.Controls.Add(this.labelX11);
            this.tabControlPanel2.Controls.Add(this.textboxX_fensaro12);
            this.tabControlPanel2.Controls.Add(this.labelX12);
            this.tabControlPanel2.Controls.Add(this.labelX13);
            this.tabControlPanel2.Controls.Add(this.gridEX2);
            this.tabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel2.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel2.Name = "tabControlPanel2";
            this.tabControlPanel2.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel2.Size = new System.Drawing.Size(1014, 570);
            this.tabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel2.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel2.Style.GradientAngle = 90;
            this.tabControlPanel2.TabIndex = 4;
            this.tabControlPanel2.TabItem = this.tabItem2;
            // 
            // textboxX_fensaro18
            // 
            this.textboxX_fensaro18.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro18.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro18.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro18.Enabled = false;
            this.textboxX_fensaro18.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro18.Location = new System.Drawing.Point(73, 511);
            this.textboxX_fensaro18.MaxLength = 150;
            this.textboxX_fensaro18.Name = "textboxX_fensaro18";
            this.textboxX_fensaro18.Size = new System.Drawing.Size(51, 21);
            this.textboxX_fensaro18.TabIndex = 249;
            this.textboxX_fensaro18.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro18.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.labelX22.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX22.AutoSize = true;
            this.labelX22.BackColor = System.Drawing.Color.Transparent;
            this.labelX22.Location = new System.Drawing.Point(130, 512);
            this.labelX22.Name = "labelX22";
            this.labelX22.Size = new System.Drawing.Size(197, 16);
            this.labelX22.TabIndex = 247;
            this.labelX22.Text = "پیش آمدگی به شارع سه طرف سرپوشیده";
            this.textboxX_fensaro15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro15.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro15.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro15.Enabled = false;
            this.textboxX_fensaro15.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro15.Location = new System.Drawing.Point(333, 511);
            this.textboxX_fensaro15.MaxLength = 150;
            this.textboxX_fensaro15.Name = "textboxX_fensaro15";
            this.textboxX_fensaro15.Size = new System.Drawing.Size(51, 21);
            this.textboxX_fensaro15.TabIndex = 246;
            this.textboxX_fensaro15.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro15.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.labelX19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX19.AutoSize = true;
            this.labelX19.BackColor = System.Drawing.Color.Transparent;
            this.labelX19.Location = new System.Drawing.Point(390, 512);
            this.labelX19.Name = "labelX19";
            this.labelX19.Size = new System.Drawing.Size(121, 16);
            this.labelX19.TabIndex = 245;
            this.labelX19.Text = "پیش آمدگی به شارع روباز";
            this.textboxX_fensaro16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro16.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro16.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro16.Enabled = false;
            this.textboxX_fensaro16.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro16.Location = new System.Drawing.Point(525, 511);
            this.textboxX_fensaro16.MaxLength = 150;
            this.textboxX_fensaro16.Name = "textboxX_fensaro16";
            this.textboxX_fensaro16.Size = new System.Drawing.Size(51, 21);
            this.textboxX_fensaro16.TabIndex = 244;
            this.textboxX_fensaro16.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro16.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.labelX20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX20.AutoSize = true;
            this.labelX20.BackColor = System.Drawing.Color.Transparent;
            this.labelX20.Location = new System.Drawing.Point(582, 512);
            this.labelX20.Name = "labelX20";
            this.labelX20.Size = new System.Drawing.Size(77, 16);
            this.labelX20.TabIndex = 243;
            this.labelX20.Text = "طبقه دوم و بالاتر";
            this.textboxX_fensaro14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro14.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro14.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro14.Enabled = false;
            this.textboxX_fensaro14.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro14.Location = new System.Drawing.Point(663, 511);
            this.textboxX_fensaro14.MaxLength = 150;
            this.textboxX_fensaro14.Name = "textboxX_fensaro14";
            this.textboxX_fensaro14.Size = new System.Drawing.Size(51, 21);
            this.textboxX_fensaro14.TabIndex = 242;
            this.textboxX_fensaro14.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro14.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.labelX10.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX10.AutoSize = true;
            this.labelX10.BackColor = System.Drawing.Color.Transparent;
            this.labelX10.Location = new System.Drawing.Point(720, 512);
            this.labelX10.Name = "labelX10";
            this.labelX10.Size = new System.Drawing.Size(119, 16);
            this.labelX10.TabIndex = 241;
            this.labelX10.Text = "زیر زمین، پیلوت، طبقه اول";
            this.textboxX_fensaro2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro2.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro2.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro2.Enabled = false;
            this.textboxX_fensaro2.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro2.Location = new System.Drawing.Point(843, 511);
            this.textboxX_fensaro2.MaxLength = 150;
            this.textboxX_fensaro2.Name = "textboxX_fensaro2";
            this.textboxX_fensaro2.Size = new System.Drawing.Size(51, 21);
            this.textboxX_fensaro2.TabIndex = 240;
            this.textboxX_fensaro2.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.textboxX_fensaro2.TextChanged += new System.EventHandler(this.textboxX_fensaro2_TextChanged);
            this.textboxX_fensaro13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro13.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro13.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro13.Enabled = false;
            this.textboxX_fensaro13.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro13.Location = new System.Drawing.Point(73, 486);
            this.textboxX_fensaro13.MaxLength = 150;
            this.textboxX_fensaro13.Name = "textboxX_fensaro13";
            this.textboxX_fensaro13.Size = new System.Drawing.Size(110, 21);
            this.textboxX_fensaro13.TabIndex = 239;
            this.textboxX_fensaro13.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro13.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.labelX18.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX18.AutoSize = true;
            this.labelX18.BackColor = System.Drawing.Color.Transparent;
            this.labelX18.Location = new System.Drawing.Point(189, 487);
            this.labelX18.Name = "labelX18";
            this.labelX18.Size = new System.Drawing.Size(54, 16);
            this.labelX18.TabIndex = 238;
            this.labelX18.Text = "تاریخ اجرا تا";
            this.labelX17.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX17.AutoSize = true;
            this.labelX17.BackColor = System.Drawing.Color.Transparent;
            this.labelX17.Location = new System.Drawing.Point(904, 486);
            this.labelX17.Name = "labelX17";
            this.labelX17.Size = new System.Drawing.Size(54, 16);
            this.labelX17.TabIndex = 237;
            this.labelX17.Text = "تاریخ اجرا از";
            this.comboBoxEx2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx2.DisplayMember = "Text";
            this.comboBoxEx2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx2.FormattingEnabled = true;
            this.comboBoxEx2.ItemHeight = 15;
            this.comboBoxEx2.Items.AddRange(new object[] {
            this.comboItem13,
            this.comboItem14});
            this.comboBoxEx2.Location = new System.Drawing.Point(73, 459);
            this.comboBoxEx2.Name = "comboBoxEx2";
            this.comboBoxEx2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx2.Size = new System.Drawing.Size(110, 21);
            this.comboBoxEx2.TabIndex = 236;
            // 
            // comboItem13
            // 
            this.comboItem13.Text = "مطابق ضوابط";
            this.comboItem13.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem13.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem14
            // 
            this.comboItem14.Text = "خارج از ضوابط";
            this.comboItem14.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem14.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.labelX16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX16.AutoSize = true;
            this.labelX16.BackColor = System.Drawing.Color.Transparent;
            this.labelX16.Location = new System.Drawing.Point(213, 462);
            this.labelX16.Name = "labelX16";
            this.labelX16.Size = new System.Drawing.Size(29, 16);
            this.labelX16.TabIndex = 235;
            this.labelX16.Text = "ضوابط";
            this.comboBoxEx1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx1.DisplayMember = "Text";
            this.comboBoxEx1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx1.FormattingEnabled = true;
            this.comboBoxEx1.ItemHeight = 15;
            this.comboBoxEx1.Items.AddRange(new object[] {
            this.comboItem4,
            this.comboItem5,
            this.comboItem6,
            this.comboItem7,
            this.comboItem8,
            this.comboItem9,
            this.comboItem10,
            this.comboItem11});
            this.comboBoxEx1.Location = new System.Drawing.Point(281, 459);
            this.comboBoxEx1.Name = "comboBoxEx1";
            this.comboBoxEx1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx1.Size = new System.Drawing.Size(392, 21);
            this.comboBoxEx1.TabIndex = 230;
            // 
            // comboItem4
            // 
            this.comboItem4.Text = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
            this.comboItem4.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem4.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem5
            // 
            this.comboItem5.Text = "مجتمع مسکونی (چند واحدی)";
            this.comboItem5.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem5.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem6
            // 
            this.comboItem6.Text = "تجاری، مجتمع تجاری متمرکز";
            this.comboItem6.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem6.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem7
            // 
            this.comboItem7.Text = "اداری";
            this.comboItem7.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem7.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem8
            // 
            this.comboItem8.Text = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
            this.comboItem8.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem8.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem9
            // 
            this.comboItem9.Text = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
            this.comboItem9.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem9.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem10
            // 
            this.comboItem10.Text = "کاربری صنعتی، صنعتی-تأسیساتی";
            this.comboItem10.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem10.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem11
            // 
            this.comboItem11.Text = "اصطبل، محل نگهداری دام، انبار، سایبان";
            this.comboItem11.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem11.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.labelX14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX14.AutoSize = true;
            this.labelX14.BackColor = System.Drawing.Color.Transparent;
            this.labelX14.Location = new System.Drawing.Point(689, 462);
            this.labelX14.Name = "labelX14";
            this.labelX14.Size = new System.Drawing.Size(32, 16);
            this.labelX14.TabIndex = 229;
            this.labelX14.Text = "کاربری";
            this.comboBoxEx5.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx5.DisplayMember = "Text";
            this.comboBoxEx5.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx5.FormattingEnabled = true;
            this.comboBoxEx5.ItemHeight = 15;
            this.comboBoxEx5.Items.AddRange(new object[] {
            this.comboItem40,
            this.comboItem41,
            this.comboItem1,
            this.comboItem2,
            this.comboItem3});
            this.comboBoxEx5.Location = new System.Drawing.Point(784, 459);
            this.comboBoxEx5.Name = "comboBoxEx5";
            this.comboBoxEx5.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx5.Size = new System.Drawing.Size(110, 21);
            this.comboBoxEx5.TabIndex = 228;
            // 
            // comboItem40
            // 
            this.comboItem40.Text = "الف";
            this.comboItem40.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem40.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem41
            // 
            this.comboItem41.Text = "ب";
            this.comboItem41.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem41.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem1
            // 
            this.comboItem1.Text = "ج";
            this.comboItem1.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem1.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem2
            // 
            this.comboItem2.Text = "د";
            this.comboItem2.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem2.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem3
            // 
            this.comboItem3.Text = "ه";
            this.comboItem3.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem3.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.textboxX_fensaro11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro11.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro11.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro11.Enabled = false;
            this.textboxX_fensaro11.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro11.Location = new System.Drawing.Point(784, 485);
            this.textboxX_fensaro11.MaxLength = 150;
            this.textboxX_fensaro11.Name = "textboxX_fensaro11";
            this.textboxX_fensaro11.Size = new System.Drawing.Size(110, 21);
            this.textboxX_fensaro11.TabIndex = 225;
            this.textboxX_fensaro11.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro11.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.labelX11.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX11.AutoSize = true;
            this.labelX11.BackColor = System.Drawing.Color.Transparent;
            this.labelX11.Location = new System.Drawing.Point(906, 462);
            this.labelX11.Name = "labelX11";
            this.labelX11.Size = new System.Drawing.Size(52, 16);
            this.labelX11.TabIndex = 224;
            this.labelX11.Text = "گروه روستا";
            this.textboxX_fensaro12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro12.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro12.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro12.Location = new System.Drawing.Point(73, 537);
            this.textboxX_fensaro12.MaxLength = 150;
            this.textboxX_fensaro12.Name = "textboxX_fensaro12";
            this.textboxX_fensaro12.Size = new System.Drawing.Size(821, 21);
            this.textboxX_fensaro12.TabIndex = 223;
            this.textboxX_fensaro12.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro12.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.labelX12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX12.AutoSize = true;
            this.labelX12.BackColor = System.Drawing.Color.Transparent;
            this.labelX12.Location = new System.Drawing.Point(933, 538);
            this.labelX12.Name = "labelX12";
            this.labelX12.Size = new System.Drawing.Size(25, 16);
            this.labelX12.TabIndex = 222;
            this.labelX12.Text = "شرح";
            this.labelX13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX13.AutoSize = true;
            this.labelX13.BackColor = System.Drawing.Color.Transparent;
            this.labelX13.Location = new System.Drawing.Point(900, 512);
            this.labelX13.Name = "labelX13";
            this.labelX13.Size = new System.Drawing.Size(59, 16);
            this.labelX13.TabIndex = 221;
            this.labelX13.Text = "طبقه همکف";
            this.gridEX2.AlternatingColors = true;
            this.gridEX2.BackColor = System.Drawing.Color.WhiteSmoke;
            gridEX2_DesignTimeLayout_Reference_0.LayoutString = resources.GetString("gridEX2_DesignTimeLayout.LayoutString");
            this.gridEX2.DesignTimeLayout = gridEX2_DesignTimeLayout_Reference_0;
            this.gridEX2.FilterMode = Janus.Windows.GridEX.FilterMode.Manual;
            this.gridEX2.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.gridEX2.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX2.GroupByBoxVisible = false;
            this.gridEX2.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.gridEX2.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.gridEX2.Location = new System.Drawing.Point(4, 0);
            this.gridEX2.Name = "gridEX2";
            this.gridEX2.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX2.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX2.ScrollBarWidth = 17;
            this.gridEX2.Size = new System.Drawing.Size(1006, 447);
            this.gridEX2.TabIndex = 194;
            this.gridEX2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // tabItem2
            // 
            this.tabItem2.AttachedControl = this.tabControlPanel2;
            this.tabItem2.Name = "tabItem2";
            this.tabItem2.Text = "ضریب B صدور پروانه ساختمانی";
            // 
            // tabControlPanel9
            // 
            this.tabControlPanel9.Controls.Add(this.gridEX6);
            this.tabControlPanel9.Controls.Add(this.labelX37);
            this.tabControlPanel9.Controls.Add(this.textboxX_fensaro25);
            this.tabControlPanel9.Controls.Add(this.labelX30);
            this.tabControlPanel9.Controls.Add(this.textboxX_fensaro26);
            this.tabControlPanel9.Controls.Add(this.labelX31);
            this.tabControlPanel9.Controls.Add(this.labelX32);
            this.tabControlPanel9.Controls.Add(this.comboBoxEx7);
            this.tabControlPanel9.Controls.Add(this.labelX39);
            this.tabControlPanel9.Controls.Add(this.textboxX_fensaro27);
            this.tabControlPanel9.Controls.Add(this.textboxX_fensaro28);
            this.tabControlPanel9.Controls.Add(this.labelX40);
            this.tabControlPanel9.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel9.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel9.Name = "tabControlPanel9";
            this.tabControlPanel9.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel9.Size = new System.Drawing.Size(1014, 570);
            this.tabControlPanel9.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel9.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel9.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel9.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel9.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel9.Style.GradientAngle = 90;
            this.tabControlPanel9.TabIndex = 7;
            this.tabControlPanel9.TabItem = this.tabItem9;
            // 
            // gridEX6
            // 
            this.gridEX6.AlternatingColors = true;
            this.gridEX6.BackColor = System.Drawing.Color.WhiteSmoke;
            gridEX6_DesignTimeLayout_Reference_0.LayoutString = resources.GetString("gridEX6_DesignTimeLayout.LayoutString");
            this.gridEX6.DesignTimeLayout = gridEX6_DesignTimeLayout_Reference_0;
            this.gridEX6.FilterMode = Janus.Windows.GridEX.FilterMode.Manual;
            this.gridEX6.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.gridEX6.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.gridEX6.GroupByBoxVisible = false;
            this.gridEX6.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.gridEX6.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.gridEX6.Location = new System.Drawing.Point(12, 4);
            this.gridEX6.Name = "gridEX6";
            this.gridEX6.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.gridEX6.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.gridEX6.ScrollBarWidth = 17;
            this.gridEX6.Size = new System.Drawing.Size(990, 446);
            this.gridEX6.TabIndex = 286;
            this.gridEX6.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.labelX37.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX37.AutoSize = true;
            this.labelX37.BackColor = System.Drawing.Color.Transparent;
            this.labelX37.Location = new System.Drawing.Point(694, 499);
            this.labelX37.Name = "labelX37";
            this.labelX37.Size = new System.Drawing.Size(20, 16);
            this.labelX37.TabIndex = 285;
            this.labelX37.Text = "ریال";
            this.textboxX_fensaro25.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro25.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro25.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro25.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro25.Location = new System.Drawing.Point(720, 499);
            this.textboxX_fensaro25.MaxLength = 150;
            this.textboxX_fensaro25.Name = "textboxX_fensaro25";
            this.textboxX_fensaro25.Size = new System.Drawing.Size(110, 21);
            this.textboxX_fensaro25.TabIndex = 284;
            this.textboxX_fensaro25.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro25.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.labelX30.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX30.AutoSize = true;
            this.labelX30.BackColor = System.Drawing.Color.Transparent;
            this.labelX30.Location = new System.Drawing.Point(847, 499);
            this.labelX30.Name = "labelX30";
            this.labelX30.Size = new System.Drawing.Size(59, 16);
            this.labelX30.TabIndex = 283;
            this.labelX30.Text = "مبلغ سالیانه";
            this.textboxX_fensaro26.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro26.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro26.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro26.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro26.Location = new System.Drawing.Point(90, 499);
            this.textboxX_fensaro26.MaxLength = 150;
            this.textboxX_fensaro26.Name = "textboxX_fensaro26";
            this.textboxX_fensaro26.Size = new System.Drawing.Size(83, 21);
            this.textboxX_fensaro26.TabIndex = 282;
            this.textboxX_fensaro26.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro26.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.labelX31.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX31.AutoSize = true;
            this.labelX31.BackColor = System.Drawing.Color.Transparent;
            this.labelX31.Location = new System.Drawing.Point(179, 499);
            this.labelX31.Name = "labelX31";
            this.labelX31.Size = new System.Drawing.Size(54, 16);
            this.labelX31.TabIndex = 281;
            this.labelX31.Text = "تاریخ اجرا تا";
            this.labelX32.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX32.AutoSize = true;
            this.labelX32.BackColor = System.Drawing.Color.Transparent;
            this.labelX32.Location = new System.Drawing.Point(368, 499);
            this.labelX32.Name = "labelX32";
            this.labelX32.Size = new System.Drawing.Size(54, 16);
            this.labelX32.TabIndex = 280;
            this.labelX32.Text = "تاریخ اجرا از";
            this.comboBoxEx7.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx7.DisplayMember = "Text";
            this.comboBoxEx7.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx7.FormattingEnabled = true;
            this.comboBoxEx7.ItemHeight = 15;
            this.comboBoxEx7.Items.AddRange(new object[] {
            this.comboItem28,
            this.comboItem29,
            this.comboItem34,
            this.comboItem35,
            this.comboItem36,
            this.comboItem37,
            this.comboItem38,
            this.comboItem39,
            this.comboItem42,
            this.comboItem43,
            this.comboItem44,
            this.comboItem45,
            this.comboItem46});
            this.comboBoxEx7.Location = new System.Drawing.Point(360, 472);
            this.comboBoxEx7.Name = "comboBoxEx7";
            this.comboBoxEx7.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx7.Size = new System.Drawing.Size(470, 21);
            this.comboBoxEx7.TabIndex = 278;
            // 
            // comboItem28
            // 
            this.comboItem28.Text = "جایگاههای فروش مواد نفتی و نظایر آن";
            this.comboItem28.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem28.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem29
            // 
            this.comboItem29.Text = "خواربار، خشکبار، تره بار، لبنیات و نظایر آن";
            this.comboItem29.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem29.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem34
            // 
            this.comboItem34.Text = "انواع اغذیه، رستوران ها و قصابی ها، قنادی ها، نانوایی ها و نظایر آن";
            this.comboItem34.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem34.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem35
            // 
            this.comboItem35.Text = "فروشندگان لوازم خانگی و صنعتی و صنایع دستی و نظایر آن";
            this.comboItem35.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem35.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem36
            // 
            this.comboItem36.Text = "تالارهای پذیرایی";
            this.comboItem36.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem36.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem37
            // 
            this.comboItem37.Text = "فروشندگان پوشاک، قماش کیف و کفش و نظایر آن";
            this.comboItem37.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem37.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem38
            // 
            this.comboItem38.Text = "خدمات عمومی و نظایر آن";
            this.comboItem38.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem38.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem39
            // 
            this.comboItem39.Text = "خدمات اتومبیل شامل تعمیرگاه\u200Cها و امثال آن همچنین خدمات حمل و نقل شخصی و آژانس";
            this.comboItem39.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem39.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem42
            // 
            this.comboItem42.Text = "تعمیرکاران لوازم برقی، الکتریکی، صوتی و تصویری و نظایر آن";
            this.comboItem42.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem42.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem43
            // 
            this.comboItem43.Text = "فروشندگان قطعات اتومبیل و موتورسیکلت و نظایر آن";
            this.comboItem43.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem43.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem44
            // 
            this.comboItem44.Text = "شال کوبی و کمباین های مخصوص برداشت گندم";
            this.comboItem44.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem44.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem45
            // 
            this.comboItem45.Text = "مصالح ساختمانی و ابزارآلات و نظایر آن";
            this.comboItem45.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem45.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem46
            // 
            this.comboItem46.Text = "سایر مشاغل";
            this.comboItem46.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem46.TextLineAlignment = System.Drawing.StringAlignment.Far;
            this.labelX39.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX39.AutoSize = true;
            this.labelX39.BackColor = System.Drawing.Color.Transparent;
            this.labelX39.Location = new System.Drawing.Point(851, 477);
            this.labelX39.Name = "labelX39";
            this.labelX39.Size = new System.Drawing.Size(55, 16);
            this.labelX39.TabIndex = 277;
            this.labelX39.Text = "واحد صنفی";
            this.textboxX_fensaro27.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro27.BackColor = System.Drawing.Color.White;
            this.textboxX_fensaro27.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro27.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro27.Location = new System.Drawing.Point(279, 499);
            this.textboxX_fensaro27.MaxLength = 150;
            this.textboxX_fensaro27.Name = "textboxX_fensaro27";
            this.textboxX_fensaro27.Size = new System.Drawing.Size(83, 21);
            this.textboxX_fensaro27.TabIndex = 276;
            this.textboxX_fensaro27.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro27.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.textboxX_fensaro28.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro28.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro28.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.textboxX_fensaro28.Location = new System.Drawing.Point(90, 526);
            this.textboxX_fensaro28.MaxLength = 150;
            this.textboxX_fensaro28.Name = "textboxX_fensaro28";
            this.textboxX_fensaro28.Size = new System.Drawing.Size(740, 21);
            this.textboxX_fensaro28.TabIndex = 275;
            this.textboxX_fensaro28.TypeAll = fensaro.TypeAll.مبلغ;
            this.textboxX_fensaro28.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.labelX40.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX40.AutoSize = true;
            this.labelX40.BackColor = System.Drawing.Color.Transparent;
            this.labelX40.Location = new System.Drawing.Point(881, 526);
            this.labelX40.Name = "labelX40";
            this.labelX40.Size = new System.Drawing.Size(25, 16);
            this.labelX40.TabIndex = 274;
            this.labelX40.Text = "شرح";
            // 
            // tabItem9
            // 
            this.tabItem9.AttachedControl = this.tabControlPanel9;
            this.tabItem9.Name = "tabItem9";
            this.tabItem9.Text = "مبالغ فعالیت و حرفه";
            // 
            // tabControlPanel10
            // 
            this.tabControlPanel10.Controls.Add(this.labelX51);
            this.tabControlPanel10.Controls.Add(this.gridEX7);
            this.tabControlPanel10.Controls.Add(this.textboxX_fensaro32);
            this.tabControlPanel10.Controls.Add(this.labelX42);
            this.tabControlPanel10.Controls.Add(this.textboxX_fensaro33);
            this.tabControlPanel10.Controls.Add(this.labelX44);
            this.tabControlPanel10.Controls.Add(this.comboBoxEx3);
            this.tabControlPanel10.Controls.Add(this.labelX45);
            this.tabControlPanel10.Controls.Add(this.textboxX_fensaro34);
            this.tabControlPanel10.Controls.Add(this.textboxX_fensaro35);
            this.tabControlPanel10.Controls.Add(this.labelX46);
            this.tabControlPanel10.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel10.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel10.Name = "tabControlPanel10";
            this.tabControlPanel10.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel10.Size = new System.Drawing.Size(1014, 570);
            this.tabControlPanel10.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            this.tabControlPanel10.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            this.tabControlPanel10.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel10.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            this.tabControlPanel10.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel10.Style.GradientAngle = 90;
            this.tabControlPanel10.TabIndex = 8;
            this.tabControlPanel10.TabItem = this.tabItem10;
            this.labelX51.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX51.AutoSize = true;
        }
    }
}
