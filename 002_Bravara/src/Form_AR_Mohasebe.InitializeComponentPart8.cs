/*
 * Places, sizes and labels the controls of tabControlPanel7 and fills its dropdown lists.
 */
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Form_AR_Mohasebe
    {
        private void InitializeComponentPart8()
        {
            // 
            // tabControlPanel7
            // 
            this.tabControlPanel7.Controls.Add(this.labelX92);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro79);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro80);
            this.tabControlPanel7.Controls.Add(this.labelX93);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro81);
            this.tabControlPanel7.Controls.Add(this.labelX94);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro82);
            this.tabControlPanel7.Controls.Add(this.labelX95);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro83);
            this.tabControlPanel7.Controls.Add(this.labelX96);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro84);
            this.tabControlPanel7.Controls.Add(this.labelX97);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro85);
            this.tabControlPanel7.Controls.Add(this.labelX98);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro86);
            this.tabControlPanel7.Controls.Add(this.labelX99);
            this.tabControlPanel7.Controls.Add(this.labelX100);
            this.tabControlPanel7.Controls.Add(this.comboBoxEx12);
            this.tabControlPanel7.Controls.Add(this.labelX101);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro87);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro88);
            this.tabControlPanel7.Controls.Add(this.labelX102);
            this.tabControlPanel7.Controls.Add(this.labelX103);
            this.tabControlPanel7.Controls.Add(this.comboBoxEx13);
            this.tabControlPanel7.Controls.Add(this.labelX104);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro89);
            this.tabControlPanel7.Controls.Add(this.comboBoxEx14);
            this.tabControlPanel7.Controls.Add(this.labelX105);
            this.tabControlPanel7.Controls.Add(this.comboBoxEx15);
            this.tabControlPanel7.Controls.Add(this.labelX106);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro90);
            this.tabControlPanel7.Controls.Add(this.labelX107);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro91);
            this.tabControlPanel7.Controls.Add(this.labelX108);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro92);
            this.tabControlPanel7.Controls.Add(this.labelX109);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro93);
            this.tabControlPanel7.Controls.Add(this.labelX110);
            this.tabControlPanel7.Controls.Add(this.labelX111);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro94);
            this.tabControlPanel7.Controls.Add(this.labelX112);
            this.tabControlPanel7.Controls.Add(this.textboxX_fensaro95);
            this.tabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel7.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel7.Name = "tabControlPanel7";
            this.tabControlPanel7.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel7.Size = new System.Drawing.Size(1004, 560);
            this.tabControlPanel7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel7.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right) 
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel7.Style.GradientAngle = 90;
            this.tabControlPanel7.TabIndex = 7;
            this.tabControlPanel7.TabItem = this.tabItem7;
            // 
            // buttonX4
            // 
            this.buttonX4.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX4.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground;
            this.buttonX4.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX4.Location = new System.Drawing.Point(118, 210);
            this.buttonX4.Name = "buttonX4";
            this.buttonX4.Size = new System.Drawing.Size(82, 23);
            this.buttonX4.TabIndex = 379;
            this.buttonX4.Text = "حذف";
            // 
            // buttonX6
            // 
            this.buttonX6.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX6.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground;
            this.buttonX6.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX6.Location = new System.Drawing.Point(30, 210);
            this.buttonX6.Name = "buttonX6";
            this.buttonX6.Size = new System.Drawing.Size(82, 23);
            this.buttonX6.TabIndex = 378;
            this.buttonX6.Text = "محاسبه";
            // 
            // labelX114
            // 
            this.labelX114.AutoSize = true;
            this.labelX114.BackColor = System.Drawing.Color.Transparent;
            this.labelX114.Location = new System.Drawing.Point(858, 385);
            this.labelX114.Name = "labelX114";
            this.labelX114.Size = new System.Drawing.Size(116, 15);
            this.labelX114.TabIndex = 377;
            this.labelX114.Text = "ضریب عوارض تجدید پروانه";
            // 
            // labelX115
            // 
            this.labelX115.AutoSize = true;
            this.labelX115.BackColor = System.Drawing.Color.Transparent;
            this.labelX115.Location = new System.Drawing.Point(602, 385);
            this.labelX115.Name = "labelX115";
            this.labelX115.Size = new System.Drawing.Size(77, 15);
            this.labelX115.TabIndex = 376;
            this.labelX115.Text = "مبلغ تجدید پروانه";
            // 
            // textboxX_fensaro98
            // 
            this.textboxX_fensaro98.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro98.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro98.Location = new System.Drawing.Point(421, 384);
            this.textboxX_fensaro98.MaxLength = 150;
            this.textboxX_fensaro98.Name = "textboxX_fensaro98";
            this.textboxX_fensaro98.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro98.TabIndex = 375;
            this.textboxX_fensaro98.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro98.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro99
            // 
            this.textboxX_fensaro99.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro99.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro99.Location = new System.Drawing.Point(708, 384);
            this.textboxX_fensaro99.MaxLength = 150;
            this.textboxX_fensaro99.Name = "textboxX_fensaro99";
            this.textboxX_fensaro99.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro99.TabIndex = 374;
            this.textboxX_fensaro99.Text = "10";
            this.textboxX_fensaro99.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro99.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro97
            // 
            this.textboxX_fensaro97.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro97.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro97.Location = new System.Drawing.Point(30, 384);
            this.textboxX_fensaro97.MaxLength = 150;
            this.textboxX_fensaro97.Name = "textboxX_fensaro97";
            this.textboxX_fensaro97.Size = new System.Drawing.Size(219, 20);
            this.textboxX_fensaro97.TabIndex = 363;
            this.textboxX_fensaro97.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro97.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX113
            // 
            this.labelX113.AutoSize = true;
            this.labelX113.BackColor = System.Drawing.Color.Transparent;
            this.labelX113.Location = new System.Drawing.Point(281, 385);
            this.labelX113.Name = "labelX113";
            this.labelX113.Size = new System.Drawing.Size(106, 15);
            this.labelX113.TabIndex = 362;
            this.labelX113.Text = "عوارض حق کارشناسی";
            // 
            // textboxX_fensaro96
            // 
            this.textboxX_fensaro96.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro96.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro96.Location = new System.Drawing.Point(30, 156);
            this.textboxX_fensaro96.MaxLength = 150;
            this.textboxX_fensaro96.Name = "textboxX_fensaro96";
            this.textboxX_fensaro96.Size = new System.Drawing.Size(72, 20);
            this.textboxX_fensaro96.TabIndex = 361;
            this.textboxX_fensaro96.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro96.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX85
            // 
            this.labelX85.AutoSize = true;
            this.labelX85.BackColor = System.Drawing.Color.Transparent;
            this.labelX85.Location = new System.Drawing.Point(354, 136);
            this.labelX85.Name = "labelX85";
            this.labelX85.Size = new System.Drawing.Size(33, 15);
            this.labelX85.TabIndex = 360;
            this.labelX85.Text = "شخص";
            // 
            // textboxX_fensaro72
            // 
            this.textboxX_fensaro72.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro72.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro72.Location = new System.Drawing.Point(30, 130);
            this.textboxX_fensaro72.MaxLength = 150;
            this.textboxX_fensaro72.Name = "textboxX_fensaro72";
            this.textboxX_fensaro72.Size = new System.Drawing.Size(219, 20);
            this.textboxX_fensaro72.TabIndex = 359;
            this.textboxX_fensaro72.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro72.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro73
            // 
            this.textboxX_fensaro73.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro73.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro73.Location = new System.Drawing.Point(421, 183);
            this.textboxX_fensaro73.MaxLength = 150;
            this.textboxX_fensaro73.Name = "textboxX_fensaro73";
            this.textboxX_fensaro73.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro73.TabIndex = 358;
            this.textboxX_fensaro73.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro73.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX86
            // 
            this.labelX86.AutoSize = true;
            this.labelX86.BackColor = System.Drawing.Color.Transparent;
            this.labelX86.Location = new System.Drawing.Point(631, 184);
            this.labelX86.Name = "labelX86";
            this.labelX86.Size = new System.Drawing.Size(48, 15);
            this.labelX86.TabIndex = 357;
            this.labelX86.Text = "عرض معبر";
            // 
            // textboxX_fensaro74
            // 
            this.textboxX_fensaro74.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro74.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro74.Location = new System.Drawing.Point(708, 183);
            this.textboxX_fensaro74.MaxLength = 150;
            this.textboxX_fensaro74.Name = "textboxX_fensaro74";
            this.textboxX_fensaro74.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro74.TabIndex = 356;
            this.textboxX_fensaro74.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro74.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX87
            // 
            this.labelX87.AutoSize = true;
            this.labelX87.BackColor = System.Drawing.Color.Transparent;
            this.labelX87.Location = new System.Drawing.Point(907, 184);
            this.labelX87.Name = "labelX87";
            this.labelX87.Size = new System.Drawing.Size(67, 15);
            this.labelX87.TabIndex = 355;
            this.labelX87.Text = "متراژ کل زیر بنا";
            // 
            // textboxX_fensaro75
            // 
            this.textboxX_fensaro75.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro75.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro75.Location = new System.Drawing.Point(30, 332);
            this.textboxX_fensaro75.MaxLength = 150;
            this.textboxX_fensaro75.Name = "textboxX_fensaro75";
            this.textboxX_fensaro75.Size = new System.Drawing.Size(219, 20);
            this.textboxX_fensaro75.TabIndex = 354;
            this.textboxX_fensaro75.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro75.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX88
            // 
            this.labelX88.AutoSize = true;
            this.labelX88.BackColor = System.Drawing.Color.Transparent;
            this.labelX88.Location = new System.Drawing.Point(257, 333);
            this.labelX88.Name = "labelX88";
            this.labelX88.Size = new System.Drawing.Size(130, 15);
            this.labelX88.TabIndex = 353;
            this.labelX88.Text = "جمع مبلغ عوارض صدور پروانه";
            // 
            // labelX89
            // 
            this.labelX89.AutoSize = true;
            this.labelX89.BackColor = System.Drawing.Color.Transparent;
            this.labelX89.Location = new System.Drawing.Point(601, 333);
            this.labelX89.Name = "labelX89";
            this.labelX89.Size = new System.Drawing.Size(78, 15);
            this.labelX89.TabIndex = 352;
            this.labelX89.Text = "مبلغ پیش آمدگی";
            // 
            // textboxX_fensaro76
            // 
            this.textboxX_fensaro76.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro76.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro76.Location = new System.Drawing.Point(525, 410);
            this.textboxX_fensaro76.MaxLength = 150;
            this.textboxX_fensaro76.Name = "textboxX_fensaro76";
            this.textboxX_fensaro76.Size = new System.Drawing.Size(42, 20);
            this.textboxX_fensaro76.TabIndex = 351;
            this.textboxX_fensaro76.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro76.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX90
            // 
            this.labelX90.AutoSize = true;
            this.labelX90.BackColor = System.Drawing.Color.Transparent;
            this.labelX90.Location = new System.Drawing.Point(303, 410);
            this.labelX90.Name = "labelX90";
            this.labelX90.Size = new System.Drawing.Size(84, 15);
            this.labelX90.TabIndex = 350;
            this.labelX90.Text = "مبلغ پس از تخفیف";
            // 
            // textboxX_fensaro77
            // 
            this.textboxX_fensaro77.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro77.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro77.Location = new System.Drawing.Point(30, 410);
            this.textboxX_fensaro77.MaxLength = 150;
            this.textboxX_fensaro77.Name = "textboxX_fensaro77";
            this.textboxX_fensaro77.Size = new System.Drawing.Size(219, 20);
            this.textboxX_fensaro77.TabIndex = 349;
            this.textboxX_fensaro77.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro77.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX91
            // 
            this.labelX91.AutoSize = true;
            this.labelX91.BackColor = System.Drawing.Color.Transparent;
            this.labelX91.Location = new System.Drawing.Point(647, 411);
            this.labelX91.Name = "labelX91";
            this.labelX91.Size = new System.Drawing.Size(32, 15);
            this.labelX91.TabIndex = 348;
            this.labelX91.Text = "تخفیف";
            // 
            // textboxX_fensaro78
            // 
            this.textboxX_fensaro78.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro78.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro78.Location = new System.Drawing.Point(421, 410);
            this.textboxX_fensaro78.MaxLength = 150;
            this.textboxX_fensaro78.Name = "textboxX_fensaro78";
            this.textboxX_fensaro78.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro78.TabIndex = 347;
            this.textboxX_fensaro78.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro78.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // checkBoxX3
            // 
            this.checkBoxX3.AutoSize = true;
            this.checkBoxX3.BackColor = System.Drawing.Color.Transparent;
            this.checkBoxX3.Location = new System.Drawing.Point(722, 209);
            this.checkBoxX3.Name = "checkBoxX3";
            this.checkBoxX3.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.checkBoxX3.Size = new System.Drawing.Size(91, 15);
            this.checkBoxX3.TabIndex = 346;
            this.checkBoxX3.Text = "محاسبه دستی";
            // 
            // labelX92
            // 
            this.labelX92.AutoSize = true;
            this.labelX92.BackColor = System.Drawing.Color.Transparent;
            this.labelX92.Location = new System.Drawing.Point(896, 411);
            this.labelX92.Name = "labelX92";
            this.labelX92.Size = new System.Drawing.Size(78, 15);
            this.labelX92.TabIndex = 345;
            this.labelX92.Text = "جمع مبلغ عوارض";
            // 
            // textboxX_fensaro79
            // 
            this.textboxX_fensaro79.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro79.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro79.Location = new System.Drawing.Point(708, 410);
            this.textboxX_fensaro79.MaxLength = 150;
            this.textboxX_fensaro79.Name = "textboxX_fensaro79";
            this.textboxX_fensaro79.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro79.TabIndex = 344;
            this.textboxX_fensaro79.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro79.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro80
            // 
            this.textboxX_fensaro80.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro80.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro80.Location = new System.Drawing.Point(30, 358);
            this.textboxX_fensaro80.MaxLength = 150;
            this.textboxX_fensaro80.Name = "textboxX_fensaro80";
            this.textboxX_fensaro80.Size = new System.Drawing.Size(219, 20);
            this.textboxX_fensaro80.TabIndex = 343;
            this.textboxX_fensaro80.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro80.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX93
            // 
            this.labelX93.AutoSize = true;
            this.labelX93.BackColor = System.Drawing.Color.Transparent;
            this.labelX93.Location = new System.Drawing.Point(315, 359);
            this.labelX93.Name = "labelX93";
            this.labelX93.Size = new System.Drawing.Size(72, 15);
            this.labelX93.TabIndex = 342;
            this.labelX93.Text = "جمع کل عوارض";
            // 
            // textboxX_fensaro81
            // 
            this.textboxX_fensaro81.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro81.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro81.Location = new System.Drawing.Point(421, 358);
            this.textboxX_fensaro81.MaxLength = 150;
            this.textboxX_fensaro81.Name = "textboxX_fensaro81";
            this.textboxX_fensaro81.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro81.TabIndex = 341;
            this.textboxX_fensaro81.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro81.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX94
            // 
            this.labelX94.AutoSize = true;
            this.labelX94.BackColor = System.Drawing.Color.Transparent;
            this.labelX94.Location = new System.Drawing.Point(532, 359);
            this.labelX94.Name = "labelX94";
            this.labelX94.Size = new System.Drawing.Size(147, 15);
            this.labelX94.TabIndex = 340;
            this.labelX94.Text = "عوارض امور ایمنی و آتش نشانی";
            // 
            // textboxX_fensaro82
            // 
            this.textboxX_fensaro82.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro82.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro82.Location = new System.Drawing.Point(708, 280);
            this.textboxX_fensaro82.MaxLength = 150;
            this.textboxX_fensaro82.Name = "textboxX_fensaro82";
            this.textboxX_fensaro82.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro82.TabIndex = 339;
            this.textboxX_fensaro82.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro82.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX95
            // 
            this.labelX95.AutoSize = true;
            this.labelX95.BackColor = System.Drawing.Color.Transparent;
            this.labelX95.Location = new System.Drawing.Point(852, 281);
            this.labelX95.Name = "labelX95";
            this.labelX95.Size = new System.Drawing.Size(122, 15);
            this.labelX95.TabIndex = 338;
            this.labelX95.Text = "متراژ پیش آمدگی طبقه اول";
            // 
            // textboxX_fensaro83
            // 
            this.textboxX_fensaro83.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro83.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro83.Location = new System.Drawing.Point(708, 358);
            this.textboxX_fensaro83.MaxLength = 150;
            this.textboxX_fensaro83.Name = "textboxX_fensaro83";
            this.textboxX_fensaro83.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro83.TabIndex = 337;
            this.textboxX_fensaro83.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro83.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX96
            // 
            this.labelX96.AutoSize = true;
            this.labelX96.BackColor = System.Drawing.Color.Transparent;
            this.labelX96.Location = new System.Drawing.Point(859, 359);
            this.labelX96.Name = "labelX96";
            this.labelX96.Size = new System.Drawing.Size(115, 15);
            this.labelX96.TabIndex = 336;
            this.labelX96.Text = "عوارض توسعه فضای سبز";
            // 
            // textboxX_fensaro84
            // 
            this.textboxX_fensaro84.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro84.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro84.Location = new System.Drawing.Point(421, 306);
            this.textboxX_fensaro84.MaxLength = 150;
            this.textboxX_fensaro84.Name = "textboxX_fensaro84";
            this.textboxX_fensaro84.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro84.TabIndex = 335;
            this.textboxX_fensaro84.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro84.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX97
            // 
            this.labelX97.AutoSize = true;
            this.labelX97.BackColor = System.Drawing.Color.Transparent;
            this.labelX97.Location = new System.Drawing.Point(624, 306);
            this.labelX97.Name = "labelX97";
            this.labelX97.Size = new System.Drawing.Size(55, 15);
            this.labelX97.TabIndex = 334;
            this.labelX97.Text = "مبلغ عوارض";
            // 
            // textboxX_fensaro85
            // 
            this.textboxX_fensaro85.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro85.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro85.Location = new System.Drawing.Point(421, 254);
            this.textboxX_fensaro85.MaxLength = 150;
            this.textboxX_fensaro85.Name = "textboxX_fensaro85";
            this.textboxX_fensaro85.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro85.TabIndex = 333;
            this.textboxX_fensaro85.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro85.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX98
            // 
            this.labelX98.AutoSize = true;
            this.labelX98.BackColor = System.Drawing.Color.Transparent;
            this.labelX98.Location = new System.Drawing.Point(624, 256);
            this.labelX98.Name = "labelX98";
            this.labelX98.Size = new System.Drawing.Size(55, 15);
            this.labelX98.TabIndex = 332;
            this.labelX98.Text = "مبلغ عوارض";
            // 
            // textboxX_fensaro86
            // 
            this.textboxX_fensaro86.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro86.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro86.Location = new System.Drawing.Point(421, 228);
            this.textboxX_fensaro86.MaxLength = 150;
            this.textboxX_fensaro86.Name = "textboxX_fensaro86";
            this.textboxX_fensaro86.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro86.TabIndex = 331;
            this.textboxX_fensaro86.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro86.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX99
            // 
            this.labelX99.AutoSize = true;
            this.labelX99.BackColor = System.Drawing.Color.Transparent;
            this.labelX99.Location = new System.Drawing.Point(624, 229);
            this.labelX99.Name = "labelX99";
            this.labelX99.Size = new System.Drawing.Size(55, 15);
            this.labelX99.TabIndex = 330;
            this.labelX99.Text = "مبلغ عوارض";
            // 
            // labelX100
            // 
            this.labelX100.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX100.AutoSize = true;
            this.labelX100.BackColor = System.Drawing.Color.Transparent;
            this.labelX100.Location = new System.Drawing.Point(255, 308);
            this.labelX100.Name = "labelX100";
            this.labelX100.Size = new System.Drawing.Size(132, 15);
            this.labelX100.TabIndex = 329;
            this.labelX100.Text = "پیش آمدگی طبقه دوم و بالاتر";
            // 
            // comboBoxEx12
            // 
            this.comboBoxEx12.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx12.DisplayMember = "Text";
            this.comboBoxEx12.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx12.FormattingEnabled = true;
            this.comboBoxEx12.ItemHeight = 14;
            this.comboBoxEx12.Items.AddRange(new object[] {
            this.comboItem43,
            this.comboItem44,
            this.comboItem45});
            this.comboBoxEx12.Location = new System.Drawing.Point(30, 306);
            this.comboBoxEx12.Name = "comboBoxEx12";
            this.comboBoxEx12.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx12.Size = new System.Drawing.Size(219, 20);
            this.comboBoxEx12.TabIndex = 328;
            // 
            // comboItem43
            // 
            this.comboItem43.Text = "ندارد";
            this.comboItem43.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem43.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem44
            // 
            this.comboItem44.Text = "پیش آمدگی به شارع رو باز";
            this.comboItem44.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem44.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem45
            // 
            this.comboItem45.Text = "پیش آمدگی به شارع سه طرف سر پوشیده";
            this.comboItem45.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem45.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX101
            // 
            this.labelX101.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX101.AutoSize = true;
            this.labelX101.BackColor = System.Drawing.Color.Transparent;
            this.labelX101.Location = new System.Drawing.Point(950, 435);
            this.labelX101.Name = "labelX101";
            this.labelX101.Size = new System.Drawing.Size(24, 15);
            this.labelX101.TabIndex = 327;
            this.labelX101.Text = "شرح";
            // 
            // textboxX_fensaro87
            // 
            this.textboxX_fensaro87.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro87.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro87.Location = new System.Drawing.Point(421, 332);
            this.textboxX_fensaro87.MaxLength = 150;
            this.textboxX_fensaro87.Name = "textboxX_fensaro87";
            this.textboxX_fensaro87.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro87.TabIndex = 326;
            this.textboxX_fensaro87.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro87.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro88
            // 
            this.textboxX_fensaro88.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro88.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro88.Location = new System.Drawing.Point(421, 280);
            this.textboxX_fensaro88.MaxLength = 150;
            this.textboxX_fensaro88.Name = "textboxX_fensaro88";
            this.textboxX_fensaro88.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro88.TabIndex = 325;
            this.textboxX_fensaro88.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro88.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX102
            // 
            this.labelX102.AutoSize = true;
            this.labelX102.BackColor = System.Drawing.Color.Transparent;
            this.labelX102.Location = new System.Drawing.Point(601, 281);
            this.labelX102.Name = "labelX102";
            this.labelX102.Size = new System.Drawing.Size(78, 15);
            this.labelX102.TabIndex = 324;
            this.labelX102.Text = "مبلغ پیش آمدگی";
            // 
            // labelX103
            // 
            this.labelX103.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX103.AutoSize = true;
            this.labelX103.BackColor = System.Drawing.Color.Transparent;
            this.labelX103.Location = new System.Drawing.Point(288, 256);
            this.labelX103.Name = "labelX103";
            this.labelX103.Size = new System.Drawing.Size(99, 15);
            this.labelX103.TabIndex = 323;
            this.labelX103.Text = "پیش آمدگی طبقه اول";
            // 
            // comboBoxEx13
            // 
            this.comboBoxEx13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx13.DisplayMember = "Text";
            this.comboBoxEx13.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx13.FormattingEnabled = true;
            this.comboBoxEx13.ItemHeight = 14;
            this.comboBoxEx13.Items.AddRange(new object[] {
            this.comboItem46,
            this.comboItem47,
            this.comboItem48});
            this.comboBoxEx13.Location = new System.Drawing.Point(30, 254);
            this.comboBoxEx13.Name = "comboBoxEx13";
            this.comboBoxEx13.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx13.Size = new System.Drawing.Size(219, 20);
            this.comboBoxEx13.TabIndex = 322;
            // 
            // comboItem46
            // 
            this.comboItem46.Text = "ندارد";
            this.comboItem46.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem46.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem47
            // 
            this.comboItem47.Text = "پیش آمدگی به شارع رو باز";
            this.comboItem47.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem47.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem48
            // 
            this.comboItem48.Text = "پیش آمدگی به شارع سه طرف سر پوشیده";
            this.comboItem48.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem48.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX104
            // 
            this.labelX104.AutoSize = true;
            this.labelX104.BackColor = System.Drawing.Color.Transparent;
            this.labelX104.Location = new System.Drawing.Point(875, 307);
            this.labelX104.Name = "labelX104";
            this.labelX104.Size = new System.Drawing.Size(99, 15);
            this.labelX104.TabIndex = 321;
            this.labelX104.Text = "متراژ طبقه دوم و بالاتر";
            // 
            // textboxX_fensaro89
            // 
            this.textboxX_fensaro89.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro89.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro89.Location = new System.Drawing.Point(708, 306);
            this.textboxX_fensaro89.MaxLength = 150;
            this.textboxX_fensaro89.Name = "textboxX_fensaro89";
            this.textboxX_fensaro89.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro89.TabIndex = 320;
            this.textboxX_fensaro89.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro89.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // comboBoxEx14
            // 
            this.comboBoxEx14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx14.DisplayMember = "Text";
            this.comboBoxEx14.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx14.FormattingEnabled = true;
            this.comboBoxEx14.ItemHeight = 14;
            this.comboBoxEx14.Items.AddRange(new object[] {
            this.comboItem49,
            this.comboItem50});
            this.comboBoxEx14.Location = new System.Drawing.Point(30, 184);
            this.comboBoxEx14.Name = "comboBoxEx14";
            this.comboBoxEx14.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx14.Size = new System.Drawing.Size(219, 20);
            this.comboBoxEx14.TabIndex = 319;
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
            this.labelX105.Location = new System.Drawing.Point(359, 184);
            this.labelX105.Name = "labelX105";
            this.labelX105.Size = new System.Drawing.Size(28, 15);
            this.labelX105.TabIndex = 318;
            this.labelX105.Text = "ضوابط";
            // 
            // comboBoxEx15
            // 
            this.comboBoxEx15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx15.DisplayMember = "Text";
            this.comboBoxEx15.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx15.FormattingEnabled = true;
            this.comboBoxEx15.ItemHeight = 14;
            this.comboBoxEx15.Items.AddRange(new object[] {
            this.comboItem51,
            this.comboItem52,
            this.comboItem53,
            this.comboItem54,
            this.comboItem55,
            this.comboItem56,
            this.comboItem57,
            this.comboItem58});
            this.comboBoxEx15.Location = new System.Drawing.Point(421, 157);
            this.comboBoxEx15.Name = "comboBoxEx15";
            this.comboBoxEx15.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx15.Size = new System.Drawing.Size(392, 20);
            this.comboBoxEx15.TabIndex = 317;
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
            // labelX106
            // 
            this.labelX106.AutoSize = true;
            this.labelX106.BackColor = System.Drawing.Color.Transparent;
            this.labelX106.Location = new System.Drawing.Point(828, 256);
            this.labelX106.Name = "labelX106";
            this.labelX106.Size = new System.Drawing.Size(146, 15);
            this.labelX106.TabIndex = 316;
            this.labelX106.Text = "متراژ زیر زمین ، پیلوت ، طبقه اول";
            // 
            // textboxX_fensaro90
            // 
            this.textboxX_fensaro90.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro90.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro90.Location = new System.Drawing.Point(30, 436);
            this.textboxX_fensaro90.MaxLength = 150;
            this.textboxX_fensaro90.Name = "textboxX_fensaro90";
            this.textboxX_fensaro90.Size = new System.Drawing.Size(783, 20);
            this.textboxX_fensaro90.TabIndex = 315;
            this.textboxX_fensaro90.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro90.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX107
            // 
            this.labelX107.AutoSize = true;
            this.labelX107.BackColor = System.Drawing.Color.Transparent;
            this.labelX107.Location = new System.Drawing.Point(943, 157);
            this.labelX107.Name = "labelX107";
            this.labelX107.Size = new System.Drawing.Size(31, 15);
            this.labelX107.TabIndex = 314;
            this.labelX107.Text = "کاربری";
            // 
            // textboxX_fensaro91
            // 
            this.textboxX_fensaro91.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro91.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro91.Location = new System.Drawing.Point(708, 230);
            this.textboxX_fensaro91.MaxLength = 150;
            this.textboxX_fensaro91.Name = "textboxX_fensaro91";
            this.textboxX_fensaro91.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro91.TabIndex = 313;
            this.textboxX_fensaro91.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro91.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX108
            // 
            this.labelX108.AutoSize = true;
            this.labelX108.BackColor = System.Drawing.Color.Transparent;
            this.labelX108.Location = new System.Drawing.Point(893, 230);
            this.labelX108.Name = "labelX108";
            this.labelX108.Size = new System.Drawing.Size(81, 15);
            this.labelX108.TabIndex = 312;
            this.labelX108.Text = "متراژ طبقه همکف";
            // 
            // textboxX_fensaro92
            // 
            this.textboxX_fensaro92.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro92.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro92.Location = new System.Drawing.Point(708, 332);
            this.textboxX_fensaro92.MaxLength = 150;
            this.textboxX_fensaro92.Name = "textboxX_fensaro92";
            this.textboxX_fensaro92.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro92.TabIndex = 311;
            this.textboxX_fensaro92.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro92.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX109
            // 
            this.labelX109.AutoSize = true;
            this.labelX109.BackColor = System.Drawing.Color.Transparent;
            this.labelX109.Location = new System.Drawing.Point(819, 333);
            this.labelX109.Name = "labelX109";
            this.labelX109.Size = new System.Drawing.Size(155, 15);
            this.labelX109.TabIndex = 310;
            this.labelX109.Text = "متراژ پیش آمدگی طبقه دوم و بالاتر";
            // 
            // textboxX_fensaro93
            // 
            this.textboxX_fensaro93.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro93.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro93.Location = new System.Drawing.Point(708, 254);
            this.textboxX_fensaro93.MaxLength = 150;
            this.textboxX_fensaro93.Name = "textboxX_fensaro93";
            this.textboxX_fensaro93.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro93.TabIndex = 309;
            this.textboxX_fensaro93.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro93.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX110
            // 
            this.labelX110.AutoSize = true;
            this.labelX110.BackColor = System.Drawing.Color.Transparent;
            this.labelX110.Location = new System.Drawing.Point(108, 157);
            this.labelX110.Name = "labelX110";
            this.labelX110.Size = new System.Drawing.Size(50, 15);
            this.labelX110.TabIndex = 308;
            this.labelX110.Text = "تاریخ اعتبار";
            // 
            // labelX111
            // 
            this.labelX111.AutoSize = true;
            this.labelX111.BackColor = System.Drawing.Color.Transparent;
            this.labelX111.Location = new System.Drawing.Point(325, 157);
            this.labelX111.Name = "labelX111";
            this.labelX111.Size = new System.Drawing.Size(62, 15);
            this.labelX111.TabIndex = 307;
            this.labelX111.Text = "تاریخ محاسبه";
            // 
            // textboxX_fensaro94
            // 
            this.textboxX_fensaro94.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro94.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro94.Location = new System.Drawing.Point(177, 156);
            this.textboxX_fensaro94.MaxLength = 150;
            this.textboxX_fensaro94.Name = "textboxX_fensaro94";
            this.textboxX_fensaro94.Size = new System.Drawing.Size(72, 20);
            this.textboxX_fensaro94.TabIndex = 306;
            this.textboxX_fensaro94.TypeAll = fensaro.TypeAll.Not_Letter;
            this.textboxX_fensaro94.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX112
            // 
            this.labelX112.AutoSize = true;
            this.labelX112.BackColor = System.Drawing.Color.Transparent;
            this.labelX112.Location = new System.Drawing.Point(872, 132);
            this.labelX112.Name = "labelX112";
            this.labelX112.Size = new System.Drawing.Size(102, 15);
            this.labelX112.TabIndex = 305;
            this.labelX112.Text = "شماره پلاک ثبتی ملک";
            // 
            // textboxX_fensaro95
            // 
            this.textboxX_fensaro95.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro95.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro95.Location = new System.Drawing.Point(421, 131);
            this.textboxX_fensaro95.MaxLength = 150;
            this.textboxX_fensaro95.Name = "textboxX_fensaro95";
        }

    }
}
