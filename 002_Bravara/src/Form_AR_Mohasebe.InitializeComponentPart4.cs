/*
 * Sets the position, size, text and styling of labels, text boxes, buttons, check boxes and combo
 * boxes, adds controls to their tab panels, and links each tab item to its panel.
 */
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using DevComponents.DotNetBar.Controls;
using ZXing.QrCode;
using Janus.Windows.GridEX;

namespace Bravara
{
    public partial class Form_AR_Mohasebe : System.Windows.Forms.Form
    {
        void InitializeComponentPart4()
        {
            // 
            // checkBoxX12
            // 
            checkBoxX12.AutoSize = true;
            checkBoxX12.BackColor = System.Drawing.Color.Transparent;
            checkBoxX12.Location = new System.Drawing.Point(746, 454);
            checkBoxX12.Name = "checkBoxX12";
            checkBoxX12.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            checkBoxX12.Size = new System.Drawing.Size(91, 15);
            checkBoxX12.TabIndex = 547;
            checkBoxX12.Text = "محاسبه دستی";
            //
            // textboxX_fensaro202
            // 
            textboxX_fensaro202.Border.Class = "TextBoxBorder";
            textboxX_fensaro202.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro202.Location = new System.Drawing.Point(235, 402);
            textboxX_fensaro202.MaxLength = 150;
            textboxX_fensaro202.Name = "textboxX_fensaro202";
            textboxX_fensaro202.Size = new System.Drawing.Size(92, 20);
            textboxX_fensaro202.TabIndex = 545;
            textboxX_fensaro202.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro202.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // tabItem15
            // 
            tabItem15.AttachedControl = tabControlPanel15;
            tabItem15.Name = "tabItem15";
            tabItem15.Text = "عوارض تابلوهای تبلیغاتی ";
            // 
            // tabControlPanel15
            // 
            tabControlPanel15.Controls.Add(labelX186);
            tabControlPanel15.Controls.Add(textboxX_fensaro167);
            tabControlPanel15.Controls.Add(labelX191);
            tabControlPanel15.Controls.Add(textboxX_fensaro174);
            tabControlPanel15.Controls.Add(comboBoxEx22);
            tabControlPanel15.Controls.Add(labelX192);
            tabControlPanel15.Controls.Add(labelX193);
            tabControlPanel15.Controls.Add(labelX199);
            tabControlPanel15.Controls.Add(labelX203);
            tabControlPanel15.Controls.Add(textboxX_fensaro175);
            tabControlPanel15.Controls.Add(textboxX_fensaro180);
            tabControlPanel15.Controls.Add(labelX204);
            tabControlPanel15.Controls.Add(textboxX_fensaro186);
            tabControlPanel15.Controls.Add(labelX205);
            tabControlPanel15.Controls.Add(textboxX_fensaro187);
            tabControlPanel15.Controls.Add(labelX206);
            tabControlPanel15.Controls.Add(labelX207);
            tabControlPanel15.Controls.Add(textboxX_fensaro188);
            tabControlPanel15.Controls.Add(labelX208);
            tabControlPanel15.Controls.Add(buttonX21);
            tabControlPanel15.Controls.Add(buttonX22);
            tabControlPanel15.Controls.Add(textboxX_fensaro189);
            tabControlPanel15.Controls.Add(textboxX_fensaro190);
            tabControlPanel15.Controls.Add(checkBoxX11);
            tabControlPanel15.Controls.Add(textboxX_fensaro191);
            tabControlPanel15.Controls.Add(textboxX_fensaro192);
            tabControlPanel15.Dock = System.Windows.Forms.DockStyle.Fill;
            tabControlPanel15.Location = new System.Drawing.Point(0, 26);
            tabControlPanel15.Name = "tabControlPanel15";
            tabControlPanel15.Padding = new System.Windows.Forms.Padding(1);
            tabControlPanel15.Size = new System.Drawing.Size(1004, 560);
            tabControlPanel15.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            tabControlPanel15.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            tabControlPanel15.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            tabControlPanel15.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            tabControlPanel15.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            tabControlPanel15.Style.GradientAngle = 90;
            tabControlPanel15.TabIndex = 15;
            tabControlPanel15.TabItem = tabItem15;
            // 
            // labelX186
            // 
            labelX186.AutoSize = true;
            labelX186.BackColor = System.Drawing.Color.Transparent;
            labelX186.Location = new System.Drawing.Point(636, 456);
            labelX186.Name = "labelX186";
            labelX186.Size = new System.Drawing.Size(86, 15);
            labelX186.TabIndex = 568;
            labelX186.Text = "تعداد ماه نصب تابلو";
            // 
            // textboxX_fensaro167
            // 
            textboxX_fensaro167.Border.Class = "TextBoxBorder";
            textboxX_fensaro167.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro167.Location = new System.Drawing.Point(525, 455);
            textboxX_fensaro167.MaxLength = 150;
            textboxX_fensaro167.Name = "textboxX_fensaro167";
            textboxX_fensaro167.Size = new System.Drawing.Size(105, 20);
            textboxX_fensaro167.TabIndex = 567;
            textboxX_fensaro167.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro167.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX191
            // 
            labelX191.AutoSize = true;
            labelX191.BackColor = System.Drawing.Color.Transparent;
            labelX191.Location = new System.Drawing.Point(886, 456);
            labelX191.Name = "labelX191";
            labelX191.Size = new System.Drawing.Size(60, 15);
            labelX191.TabIndex = 566;
            labelX191.Text = "مساحت تابلو";
            // 
            // textboxX_fensaro174
            // 
            textboxX_fensaro174.Border.Class = "TextBoxBorder";
            textboxX_fensaro174.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro174.Location = new System.Drawing.Point(733, 455);
            textboxX_fensaro174.MaxLength = 150;
            textboxX_fensaro174.Name = "textboxX_fensaro174";
            textboxX_fensaro174.Size = new System.Drawing.Size(105, 20);
            textboxX_fensaro174.TabIndex = 565;
            textboxX_fensaro174.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro174.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            textboxX_fensaro174.WatermarkText = "متر مربع";
            // 
            // comboBoxEx22
            // 
            comboBoxEx22.Anchor = System.Windows.Forms.AnchorStyles.None;
            comboBoxEx22.DisplayMember = "Text";
            comboBoxEx22.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            comboBoxEx22.FormattingEnabled = true;
            comboBoxEx22.ItemHeight = 14;
            comboBoxEx22.Items.AddRange(new object[] {
            comboItem103,
            comboItem104,
            comboItem105});
            comboBoxEx22.Location = new System.Drawing.Point(525, 429);
            comboBoxEx22.Name = "comboBoxEx22";
            comboBoxEx22.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            comboBoxEx22.Size = new System.Drawing.Size(313, 20);
            comboBoxEx22.TabIndex = 564;
            // 
            // comboItem103
            // 
            comboItem103.Text = "مسکونی";
            comboItem103.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem103.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem104
            // 
            comboItem104.Text = "تجاری";
            comboItem104.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem104.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem105
            // 
            comboItem105.Text = "اداری";
            comboItem105.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem105.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX192
            // 
            labelX192.Anchor = System.Windows.Forms.AnchorStyles.None;
            labelX192.AutoSize = true;
            labelX192.BackColor = System.Drawing.Color.Transparent;
            labelX192.Location = new System.Drawing.Point(915, 432);
            labelX192.Name = "labelX192";
            labelX192.Size = new System.Drawing.Size(31, 15);
            labelX192.TabIndex = 563;
            labelX192.Text = "کاربری";
            // 
            // labelX193
            // 
            labelX193.AutoSize = true;
            labelX193.BackColor = System.Drawing.Color.Transparent;
            labelX193.Location = new System.Drawing.Point(355, 426);
            labelX193.Name = "labelX193";
            labelX193.Size = new System.Drawing.Size(62, 15);
            labelX193.TabIndex = 546;
            labelX193.Text = "تاریخ محاسبه";
            // 
            // labelX199
            // 
            labelX199.AutoSize = true;
            labelX199.BackColor = System.Drawing.Color.Transparent;
            labelX199.Location = new System.Drawing.Point(384, 400);
            labelX199.Name = "labelX199";
            labelX199.Size = new System.Drawing.Size(33, 15);
            labelX199.TabIndex = 549;
            labelX199.Text = "شخص";
            // 
            // labelX203
            // 
            labelX203.AutoSize = true;
            labelX203.BackColor = System.Drawing.Color.Transparent;
            labelX203.Location = new System.Drawing.Point(844, 400);
            labelX203.Name = "labelX203";
            labelX203.Size = new System.Drawing.Size(102, 15);
            labelX203.TabIndex = 544;
            labelX203.Text = "شماره پلاک ثبتی ملک";
            // 
            // textboxX_fensaro175
            // 
            textboxX_fensaro175.Border.Class = "TextBoxBorder";
            textboxX_fensaro175.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro175.Location = new System.Drawing.Point(525, 501);
            textboxX_fensaro175.MaxLength = 150;
            textboxX_fensaro175.Name = "textboxX_fensaro175";
            textboxX_fensaro175.Size = new System.Drawing.Size(105, 20);
            textboxX_fensaro175.TabIndex = 562;
            textboxX_fensaro175.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro175.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // textboxX_fensaro180
            // 
            textboxX_fensaro180.Border.Class = "TextBoxBorder";
            textboxX_fensaro180.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro180.Location = new System.Drawing.Point(629, 501);
            textboxX_fensaro180.MaxLength = 150;
            textboxX_fensaro180.Name = "textboxX_fensaro180";
            textboxX_fensaro180.Size = new System.Drawing.Size(42, 20);
            textboxX_fensaro180.TabIndex = 561;
            textboxX_fensaro180.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro180.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX204
            // 
            labelX204.AutoSize = true;
            labelX204.BackColor = System.Drawing.Color.Transparent;
            labelX204.Location = new System.Drawing.Point(333, 502);
            labelX204.Name = "labelX204";
            labelX204.Size = new System.Drawing.Size(84, 15);
            labelX204.TabIndex = 560;
            labelX204.Text = "مبلغ پس از تخفیف";
            // 
            // textboxX_fensaro186
            // 
            textboxX_fensaro186.Border.Class = "TextBoxBorder";
            textboxX_fensaro186.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro186.Location = new System.Drawing.Point(55, 500);
            textboxX_fensaro186.MaxLength = 150;
            textboxX_fensaro186.Name = "textboxX_fensaro186";
            textboxX_fensaro186.Size = new System.Drawing.Size(272, 20);
            textboxX_fensaro186.TabIndex = 559;
            textboxX_fensaro186.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro186.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX205
            // 
            labelX205.AutoSize = true;
            labelX205.BackColor = System.Drawing.Color.Transparent;
            labelX205.Location = new System.Drawing.Point(690, 502);
            labelX205.Name = "labelX205";
            labelX205.Size = new System.Drawing.Size(32, 15);
            labelX205.TabIndex = 558;
            labelX205.Text = "تخفیف";
            // 
            // textboxX_fensaro187
            // 
            textboxX_fensaro187.Border.Class = "TextBoxBorder";
            textboxX_fensaro187.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro187.Location = new System.Drawing.Point(733, 502);
            textboxX_fensaro187.MaxLength = 150;
            textboxX_fensaro187.Name = "textboxX_fensaro187";
            textboxX_fensaro187.Size = new System.Drawing.Size(105, 20);
            textboxX_fensaro187.TabIndex = 557;
            textboxX_fensaro187.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro187.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX206
            // 
            labelX206.AutoSize = true;
            labelX206.BackColor = System.Drawing.Color.Transparent;
            labelX206.Location = new System.Drawing.Point(891, 501);
            labelX206.Name = "labelX206";
            labelX206.Size = new System.Drawing.Size(55, 15);
            labelX206.TabIndex = 556;
            labelX206.Text = "مبلغ عوارض";
            // 
            // labelX207
            // 
            labelX207.Anchor = System.Windows.Forms.AnchorStyles.None;
            labelX207.AutoSize = true;
            labelX207.BackColor = System.Drawing.Color.Transparent;
            labelX207.Location = new System.Drawing.Point(923, 527);
            labelX207.Name = "labelX207";
            labelX207.Size = new System.Drawing.Size(24, 15);
            labelX207.TabIndex = 555;
            labelX207.Text = "شرح";
            // 
            // textboxX_fensaro188
            // 
            textboxX_fensaro188.Border.Class = "TextBoxBorder";
            textboxX_fensaro188.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro188.Location = new System.Drawing.Point(55, 526);
            textboxX_fensaro188.MaxLength = 150;
            textboxX_fensaro188.Name = "textboxX_fensaro188";
            textboxX_fensaro188.Size = new System.Drawing.Size(783, 20);
            textboxX_fensaro188.TabIndex = 554;
            textboxX_fensaro188.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro188.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX208
            // 
            labelX208.AutoSize = true;
            labelX208.BackColor = System.Drawing.Color.Transparent;
            labelX208.Location = new System.Drawing.Point(153, 426);
            labelX208.Name = "labelX208";
            labelX208.Size = new System.Drawing.Size(50, 15);
            labelX208.TabIndex = 553;
            labelX208.Text = "تاریخ اعتبار";
            // 
            // buttonX21
            // 
            buttonX21.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            buttonX21.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            buttonX21.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            buttonX21.Location = new System.Drawing.Point(235, 473);
            buttonX21.Name = "buttonX21";
            buttonX21.Size = new System.Drawing.Size(92, 20);
            buttonX21.TabIndex = 552;
            buttonX21.Text = "حذف";
            // 
            // buttonX22
            // 
            buttonX22.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            buttonX22.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            buttonX22.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            buttonX22.Location = new System.Drawing.Point(55, 473);
            buttonX22.Name = "buttonX22";
            buttonX22.Size = new System.Drawing.Size(92, 20);
            buttonX22.TabIndex = 551;
            buttonX22.Text = "محاسبه";
            // 
            // textboxX_fensaro189
            // 
            textboxX_fensaro189.Border.Class = "TextBoxBorder";
            textboxX_fensaro189.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro189.Location = new System.Drawing.Point(55, 425);
            textboxX_fensaro189.MaxLength = 150;
            textboxX_fensaro189.Name = "textboxX_fensaro189";
            textboxX_fensaro189.Size = new System.Drawing.Size(92, 20);
            textboxX_fensaro189.TabIndex = 550;
            textboxX_fensaro189.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro189.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // textboxX_fensaro190
            // 
            textboxX_fensaro190.Border.Class = "TextBoxBorder";
            textboxX_fensaro190.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro190.Location = new System.Drawing.Point(55, 399);
            textboxX_fensaro190.MaxLength = 150;
            textboxX_fensaro190.Name = "textboxX_fensaro190";
            textboxX_fensaro190.Size = new System.Drawing.Size(272, 20);
            textboxX_fensaro190.TabIndex = 548;
            textboxX_fensaro190.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro190.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // checkBoxX11
            // 
            checkBoxX11.AutoSize = true;
            checkBoxX11.BackColor = System.Drawing.Color.Transparent;
            checkBoxX11.Location = new System.Drawing.Point(747, 481);
            checkBoxX11.Name = "checkBoxX11";
            checkBoxX11.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            checkBoxX11.Size = new System.Drawing.Size(91, 15);
            checkBoxX11.TabIndex = 547;
            checkBoxX11.Text = "محاسبه دستی";
            // 
            // textboxX_fensaro191
            // 
            textboxX_fensaro191.Border.Class = "TextBoxBorder";
            textboxX_fensaro191.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro191.Location = new System.Drawing.Point(235, 425);
            textboxX_fensaro191.MaxLength = 150;
            textboxX_fensaro191.Name = "textboxX_fensaro191";
            textboxX_fensaro191.Size = new System.Drawing.Size(92, 20);
            textboxX_fensaro191.TabIndex = 545;
            textboxX_fensaro191.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro191.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // textboxX_fensaro192
            // 
            textboxX_fensaro192.Border.Class = "TextBoxBorder";
            textboxX_fensaro192.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro192.Location = new System.Drawing.Point(525, 399);
            textboxX_fensaro192.MaxLength = 150;
            textboxX_fensaro192.Name = "textboxX_fensaro192";
            textboxX_fensaro192.Size = new System.Drawing.Size(313, 20);
            textboxX_fensaro192.TabIndex = 543;
            textboxX_fensaro192.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro192.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // tabItem16
            // 
            tabItem16.AttachedControl = tabControlPanel16;
            tabItem16.Name = "tabItem16";
            tabItem16.Text = "عوارض قطع درختان معابر روستا";
            // 
            // tabControlPanel11
            // 
            tabControlPanel11.Controls.Add(textboxX_fensaro135);
            tabControlPanel11.Controls.Add(labelX149);
            tabControlPanel11.Controls.Add(labelX165);
            tabControlPanel11.Controls.Add(labelX162);
            tabControlPanel11.Controls.Add(labelX163);
            tabControlPanel11.Controls.Add(labelX166);
            tabControlPanel11.Controls.Add(comboBoxEx19);
            tabControlPanel11.Controls.Add(labelX167);
            tabControlPanel11.Controls.Add(comboBoxEx20);
            tabControlPanel11.Controls.Add(labelX168);
            tabControlPanel11.Controls.Add(textboxX_fensaro134);
            tabControlPanel11.Controls.Add(textboxX_fensaro138);
            tabControlPanel11.Controls.Add(labelX152);
            tabControlPanel11.Controls.Add(textboxX_fensaro142);
            tabControlPanel11.Controls.Add(labelX154);
            tabControlPanel11.Controls.Add(labelX158);
            tabControlPanel11.Controls.Add(textboxX_fensaro143);
            tabControlPanel11.Controls.Add(textboxX_fensaro144);
            tabControlPanel11.Controls.Add(labelX159);
            tabControlPanel11.Controls.Add(labelX160);
            tabControlPanel11.Controls.Add(textboxX_fensaro145);
            tabControlPanel11.Controls.Add(labelX161);
            tabControlPanel11.Controls.Add(buttonX13);
            tabControlPanel11.Controls.Add(buttonX14);
            tabControlPanel11.Controls.Add(textboxX_fensaro146);
            tabControlPanel11.Controls.Add(textboxX_fensaro147);
            tabControlPanel11.Controls.Add(textboxX_fensaro148);
            tabControlPanel11.Controls.Add(checkBoxX7);
            tabControlPanel11.Controls.Add(textboxX_fensaro149);
            tabControlPanel11.Controls.Add(textboxX_fensaro150);
            tabControlPanel11.Dock = System.Windows.Forms.DockStyle.Fill;
            tabControlPanel11.Location = new System.Drawing.Point(0, 26);
            tabControlPanel11.Name = "tabControlPanel11";
            tabControlPanel11.Padding = new System.Windows.Forms.Padding(1);
            tabControlPanel11.Size = new System.Drawing.Size(1004, 560);
            tabControlPanel11.Style.BackColor1.Color = System.Drawing.Color.FromArgb(142, 179, 231);
            tabControlPanel11.Style.BackColor2.Color = System.Drawing.Color.FromArgb(223, 237, 254);
            tabControlPanel11.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            tabControlPanel11.Style.BorderColor.Color = System.Drawing.Color.FromArgb(59, 97, 156);
            tabControlPanel11.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
            | DevComponents.DotNetBar.eBorderSide.Bottom)));
            tabControlPanel11.Style.GradientAngle = 90;
            tabControlPanel11.TabIndex = 11;
            tabControlPanel11.TabItem = tabItem11;
            // 
            // textboxX_fensaro135
            // 
            textboxX_fensaro135.Border.Class = "TextBoxBorder";
            textboxX_fensaro135.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro135.Location = new System.Drawing.Point(55, 462);
            textboxX_fensaro135.MaxLength = 150;
            textboxX_fensaro135.Name = "textboxX_fensaro135";
            textboxX_fensaro135.Size = new System.Drawing.Size(272, 20);
            textboxX_fensaro135.TabIndex = 479;
            textboxX_fensaro135.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro135.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX149
            // 
            labelX149.AutoSize = true;
            labelX149.BackColor = System.Drawing.Color.Transparent;
            labelX149.Location = new System.Drawing.Point(366, 467);
            labelX149.Name = "labelX149";
            labelX149.Size = new System.Drawing.Size(73, 15);
            labelX149.TabIndex = 478;
            labelX149.Text = "حق کارشناسی";
            // 
            // labelX165
            // 
            labelX165.AutoSize = true;
            labelX165.BackColor = System.Drawing.Color.Transparent;
            labelX165.Location = new System.Drawing.Point(377, 411);
            labelX165.Name = "labelX165";
            labelX165.Size = new System.Drawing.Size(62, 15);
            labelX165.TabIndex = 456;
            labelX165.Text = "تاریخ محاسبه";
            // 
            // labelX162
            // 
            labelX162.AutoSize = true;
            labelX162.BackColor = System.Drawing.Color.Transparent;
            labelX162.Location = new System.Drawing.Point(406, 355);
            labelX162.Name = "labelX162";
            labelX162.Size = new System.Drawing.Size(33, 15);
            labelX162.TabIndex = 463;
            labelX162.Text = "شخص";
            // 
            // labelX163
            // 
            labelX163.AutoSize = true;
            labelX163.BackColor = System.Drawing.Color.Transparent;
            labelX163.Location = new System.Drawing.Point(871, 411);
            labelX163.Name = "labelX163";
            labelX163.Size = new System.Drawing.Size(76, 15);
            labelX163.TabIndex = 460;
            labelX163.Text = "مبلغ کارشناسی";
            // 
            // labelX166
            // 
            labelX166.AutoSize = true;
            labelX166.BackColor = System.Drawing.Color.Transparent;
            labelX166.Location = new System.Drawing.Point(845, 355);
            labelX166.Name = "labelX166";
            labelX166.Size = new System.Drawing.Size(102, 15);
            labelX166.TabIndex = 454;
            labelX166.Text = "شماره پلاک ثبتی ملک";
            // 
            // comboBoxEx19
            // 
            comboBoxEx19.Anchor = System.Windows.Forms.AnchorStyles.None;
            comboBoxEx19.DisplayMember = "Text";
            comboBoxEx19.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            comboBoxEx19.FormattingEnabled = true;
            comboBoxEx19.ItemHeight = 14;
            comboBoxEx19.Items.AddRange(new object[] {
            comboItem83,
            comboItem84,
            comboItem85,
            comboItem86,
            comboItem87,
            comboItem88});
            comboBoxEx19.Location = new System.Drawing.Point(55, 384);
            comboBoxEx19.Name = "comboBoxEx19";
            comboBoxEx19.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            comboBoxEx19.Size = new System.Drawing.Size(272, 20);
            comboBoxEx19.TabIndex = 484;
            // 
            // comboItem83
            // 
            comboItem83.Text = "مسکونی";
            comboItem83.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem83.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem84
            // 
            comboItem84.Text = "تجاری";
            comboItem84.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem84.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem85
            // 
            comboItem85.Text = "کارگاهی و صنعتی";
            comboItem85.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem85.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem86
            // 
            comboItem86.Text = "پارکینگ";
            comboItem86.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem86.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem87
            // 
            comboItem87.Text = "سایر";
            comboItem87.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem87.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem88
            // 
            comboItem88.Text = "باغ ";
            comboItem88.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem88.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX167
            // 
            labelX167.Anchor = System.Windows.Forms.AnchorStyles.None;
            labelX167.AutoSize = true;
            labelX167.BackColor = System.Drawing.Color.Transparent;
            labelX167.Location = new System.Drawing.Point(338, 385);
            labelX167.Name = "labelX167";
            labelX167.Size = new System.Drawing.Size(101, 15);
            labelX167.TabIndex = 483;
            labelX167.Text = "کاربری مورد درخواست";
            // 
            // comboBoxEx20
            // 
            comboBoxEx20.Anchor = System.Windows.Forms.AnchorStyles.None;
            comboBoxEx20.DisplayMember = "Text";
            comboBoxEx20.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            comboBoxEx20.FormattingEnabled = true;
            comboBoxEx20.ItemHeight = 14;
            comboBoxEx20.Items.AddRange(new object[] {
            comboItem89,
            comboItem90,
            comboItem91,
            comboItem92,
            comboItem93,
            comboItem94});
            comboBoxEx20.Location = new System.Drawing.Point(525, 384);
            comboBoxEx20.Name = "comboBoxEx20";
            comboBoxEx20.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            comboBoxEx20.Size = new System.Drawing.Size(313, 20);
            comboBoxEx20.TabIndex = 482;
            // 
            // comboItem89
            // 
            comboItem89.Text = "مسکونی";
            comboItem89.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem89.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem90
            // 
            comboItem90.Text = "تجاری";
            comboItem90.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem90.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem91
            // 
            comboItem91.Text = "باغ، زراعی، فضای سبز و بایر";
            comboItem91.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem91.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem92
            // 
            comboItem92.Text = "کارگاهی و صنعتی";
            comboItem92.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem92.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem93
            // 
            comboItem93.Text = "پارکینگ";
            comboItem93.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem93.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem94
            // 
            comboItem94.Text = "سایر";
            comboItem94.TextAlignment = System.Drawing.StringAlignment.Far;
            comboItem94.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX168
            // 
            labelX168.Anchor = System.Windows.Forms.AnchorStyles.None;
            labelX168.AutoSize = true;
            labelX168.BackColor = System.Drawing.Color.Transparent;
            labelX168.Location = new System.Drawing.Point(888, 384);
            labelX168.Name = "labelX168";
            labelX168.Size = new System.Drawing.Size(59, 15);
            labelX168.TabIndex = 481;
            labelX168.Text = "کاربری فعلی";
            // 
            // textboxX_fensaro134
            // 
            textboxX_fensaro134.Border.Class = "TextBoxBorder";
            textboxX_fensaro134.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro134.Location = new System.Drawing.Point(525, 489);
            textboxX_fensaro134.MaxLength = 150;
            textboxX_fensaro134.Name = "textboxX_fensaro134";
            textboxX_fensaro134.Size = new System.Drawing.Size(105, 20);
            textboxX_fensaro134.TabIndex = 480;
            textboxX_fensaro134.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro134.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // textboxX_fensaro138
            // 
            textboxX_fensaro138.Border.Class = "TextBoxBorder";
            textboxX_fensaro138.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro138.Location = new System.Drawing.Point(629, 489);
            textboxX_fensaro138.MaxLength = 150;
            textboxX_fensaro138.Name = "textboxX_fensaro138";
            textboxX_fensaro138.Size = new System.Drawing.Size(42, 20);
            textboxX_fensaro138.TabIndex = 477;
            textboxX_fensaro138.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro138.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX152
            // 
            labelX152.AutoSize = true;
            labelX152.BackColor = System.Drawing.Color.Transparent;
            labelX152.Location = new System.Drawing.Point(355, 489);
            labelX152.Name = "labelX152";
            labelX152.Size = new System.Drawing.Size(84, 15);
            labelX152.TabIndex = 476;
            labelX152.Text = "مبلغ پس از تخفیف";
            // 
            // textboxX_fensaro142
            // 
            textboxX_fensaro142.Border.Class = "TextBoxBorder";
            textboxX_fensaro142.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro142.Location = new System.Drawing.Point(55, 488);
            textboxX_fensaro142.MaxLength = 150;
            textboxX_fensaro142.Name = "textboxX_fensaro142";
            textboxX_fensaro142.Size = new System.Drawing.Size(272, 20);
            textboxX_fensaro142.TabIndex = 475;
            textboxX_fensaro142.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro142.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX154
            // 
            labelX154.AutoSize = true;
            labelX154.BackColor = System.Drawing.Color.Transparent;
            labelX154.Location = new System.Drawing.Point(677, 490);
            labelX154.Name = "labelX154";
            labelX154.Size = new System.Drawing.Size(32, 15);
            labelX154.TabIndex = 474;
            labelX154.Text = "تخفیف";
            // 
            // labelX158
            // 
            labelX158.AutoSize = true;
            labelX158.BackColor = System.Drawing.Color.Transparent;
            labelX158.Location = new System.Drawing.Point(868, 489);
            labelX158.Name = "labelX158";
            labelX158.Size = new System.Drawing.Size(78, 15);
            labelX158.TabIndex = 473;
            labelX158.Text = "جمع مبلغ عوارض";
            // 
            // textboxX_fensaro143
            // 
            textboxX_fensaro143.Border.Class = "TextBoxBorder";
            textboxX_fensaro143.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro143.Location = new System.Drawing.Point(733, 490);
            textboxX_fensaro143.MaxLength = 150;
            textboxX_fensaro143.Name = "textboxX_fensaro143";
            textboxX_fensaro143.Size = new System.Drawing.Size(105, 20);
            textboxX_fensaro143.TabIndex = 472;
            textboxX_fensaro143.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro143.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // textboxX_fensaro144
            // 
            textboxX_fensaro144.Border.Class = "TextBoxBorder";
            textboxX_fensaro144.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro144.Location = new System.Drawing.Point(733, 463);
            textboxX_fensaro144.MaxLength = 150;
            textboxX_fensaro144.Name = "textboxX_fensaro144";
            textboxX_fensaro144.Size = new System.Drawing.Size(105, 20);
            textboxX_fensaro144.TabIndex = 471;
            textboxX_fensaro144.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro144.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX159
            // 
            labelX159.AutoSize = true;
            labelX159.BackColor = System.Drawing.Color.Transparent;
            labelX159.Location = new System.Drawing.Point(891, 463);
            labelX159.Name = "labelX159";
            labelX159.Size = new System.Drawing.Size(55, 15);
            labelX159.TabIndex = 470;
            labelX159.Text = "مبلغ عوارض";
            // 
            // labelX160
            // 
            labelX160.Anchor = System.Windows.Forms.AnchorStyles.None;
            labelX160.AutoSize = true;
            labelX160.BackColor = System.Drawing.Color.Transparent;
            labelX160.Location = new System.Drawing.Point(923, 515);
            labelX160.Name = "labelX160";
            labelX160.Size = new System.Drawing.Size(24, 15);
            labelX160.TabIndex = 469;
            labelX160.Text = "شرح";
            // 
            // textboxX_fensaro145
            // 
            textboxX_fensaro145.Border.Class = "TextBoxBorder";
            textboxX_fensaro145.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro145.Location = new System.Drawing.Point(55, 514);
            textboxX_fensaro145.MaxLength = 150;
            textboxX_fensaro145.Name = "textboxX_fensaro145";
            textboxX_fensaro145.Size = new System.Drawing.Size(783, 20);
            textboxX_fensaro145.TabIndex = 468;
            textboxX_fensaro145.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro145.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // labelX161
            // 
            labelX161.AutoSize = true;
            labelX161.BackColor = System.Drawing.Color.Transparent;
            labelX161.Location = new System.Drawing.Point(153, 411);
            labelX161.Name = "labelX161";
            labelX161.Size = new System.Drawing.Size(50, 15);
            labelX161.TabIndex = 467;
            labelX161.Text = "تاریخ اعتبار";
            // 
            // buttonX13
            // 
            buttonX13.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            buttonX13.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            buttonX13.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            buttonX13.Location = new System.Drawing.Point(235, 436);
            buttonX13.Name = "buttonX13";
            buttonX13.Size = new System.Drawing.Size(92, 20);
            buttonX13.TabIndex = 466;
            buttonX13.Text = "حذف";
            // 
            // buttonX14
            // 
            buttonX14.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            buttonX14.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            buttonX14.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            buttonX14.Location = new System.Drawing.Point(55, 436);
            buttonX14.Name = "buttonX14";
            buttonX14.Size = new System.Drawing.Size(92, 20);
            buttonX14.TabIndex = 465;
            buttonX14.Text = "محاسبه";
            // 
            // textboxX_fensaro146
            // 
            textboxX_fensaro146.Border.Class = "TextBoxBorder";
            textboxX_fensaro146.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro146.Location = new System.Drawing.Point(55, 410);
            textboxX_fensaro146.MaxLength = 150;
            textboxX_fensaro146.Name = "textboxX_fensaro146";
            textboxX_fensaro146.Size = new System.Drawing.Size(92, 20);
            textboxX_fensaro146.TabIndex = 464;
            textboxX_fensaro146.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro146.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // textboxX_fensaro147
            // 
            textboxX_fensaro147.Border.Class = "TextBoxBorder";
            textboxX_fensaro147.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro147.Location = new System.Drawing.Point(55, 354);
            textboxX_fensaro147.MaxLength = 150;
            textboxX_fensaro147.Name = "textboxX_fensaro147";
            textboxX_fensaro147.Size = new System.Drawing.Size(272, 20);
            textboxX_fensaro147.TabIndex = 462;
            textboxX_fensaro147.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro147.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // textboxX_fensaro148
            // 
            textboxX_fensaro148.Border.Class = "TextBoxBorder";
            textboxX_fensaro148.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro148.Location = new System.Drawing.Point(733, 410);
            textboxX_fensaro148.MaxLength = 150;
            textboxX_fensaro148.Name = "textboxX_fensaro148";
            textboxX_fensaro148.Size = new System.Drawing.Size(105, 20);
            textboxX_fensaro148.TabIndex = 461;
            textboxX_fensaro148.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro148.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // checkBoxX7
            // 
            checkBoxX7.AutoSize = true;
            checkBoxX7.BackColor = System.Drawing.Color.Transparent;
            checkBoxX7.Location = new System.Drawing.Point(747, 436);
            checkBoxX7.Name = "checkBoxX7";
            checkBoxX7.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            checkBoxX7.Size = new System.Drawing.Size(91, 15);
            checkBoxX7.TabIndex = 459;
            checkBoxX7.Text = "محاسبه دستی";
            // 
            // textboxX_fensaro149
            // 
            textboxX_fensaro149.Border.Class = "TextBoxBorder";
            textboxX_fensaro149.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro149.Location = new System.Drawing.Point(235, 410);
            textboxX_fensaro149.MaxLength = 150;
            textboxX_fensaro149.Name = "textboxX_fensaro149";
            textboxX_fensaro149.Size = new System.Drawing.Size(92, 20);
            textboxX_fensaro149.TabIndex = 455;
            textboxX_fensaro149.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro149.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // textboxX_fensaro150
            // 
            textboxX_fensaro150.Border.Class = "TextBoxBorder";
            textboxX_fensaro150.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            textboxX_fensaro150.Location = new System.Drawing.Point(525, 354);
            textboxX_fensaro150.MaxLength = 150;
            textboxX_fensaro150.Name = "textboxX_fensaro150";
            textboxX_fensaro150.Size = new System.Drawing.Size(313, 20);
            textboxX_fensaro150.TabIndex = 453;
            textboxX_fensaro150.TypeAll = fensaro.TypeAll.None;
            textboxX_fensaro150.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonFocus;
            // 
            // tabItem11
            // 
            tabItem11.AttachedControl = tabControlPanel11;
            tabItem11.Name = "tabItem11";
            tabItem11.Text = "عوارض تغییر کاربری اراضی";
            // 
            // tabControlPanel12
            // 
            tabControlPanel12.Controls.Add(comboBoxEx18);
            tabControlPanel12.Controls.Add(labelX173);
            tabControlPanel12.Controls.Add(textboxX_fensaro151);
            tabControlPanel12.Controls.Add(labelX164);
            tabControlPanel12.Controls.Add(labelX169);
            tabControlPanel12.Controls.Add(labelX170);
            tabControlPanel12.Controls.Add(labelX172);
            tabControlPanel12.Controls.Add(textboxX_fensaro152);
            tabControlPanel12.Controls.Add(textboxX_fensaro153);
            tabControlPanel12.Controls.Add(labelX175);
            tabControlPanel12.Controls.Add(textboxX_fensaro154);
            tabControlPanel12.Controls.Add(labelX176);
            tabControlPanel12.Controls.Add(labelX177);
            tabControlPanel12.Controls.Add(textboxX_fensaro155);
            tabControlPanel12.Controls.Add(textboxX_fensaro156);
            tabControlPanel12.Controls.Add(labelX178);
            tabControlPanel12.Controls.Add(labelX179);
            tabControlPanel12.Controls.Add(textboxX_fensaro157);
        }
    }
}
