/*
 * Sets the position, size, text and style of labels, text boxes, buttons, check boxes and combo
 * lists, then links each tab panel to its tab item.
 */
using System.Collections.Generic;
using System.Windows.Forms;
using System.Runtime.Serialization.Json;
using System.Web;
using System.Data.SqlClient;
using System.Drawing;
using Fensaro;
using DevComponents.DotNetBar.Controls;
using DevComponents.DotNetBar;

namespace Bravara
{
    public partial class Form_AR_Mohasebe : Form
    {
        /// <summary>
        /// Every control must already be constructed before this runs, since each statement
        /// dereferences a field and would otherwise throw.
        /// </summary>
        private void InitializeComponentPart3()
        {
            this.textboxX_fensaro251.Name = "textboxX_fensaro251";
            this.textboxX_fensaro251.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro251.TabIndex = 583;
            this.textboxX_fensaro251.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro251.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX264
            // 
            this.labelX264.AutoSize = true;
            this.labelX264.BackColor = System.Drawing.Color.Transparent;
            this.labelX264.Location = new System.Drawing.Point(856, 496);
            this.labelX264.Name = "labelX264";
            this.labelX264.Size = new System.Drawing.Size(55, 15);
            this.labelX264.TabIndex = 582;
            this.labelX264.Text = "مبلغ عوارض";
            // 
            // labelX265
            // 
            this.labelX265.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX265.AutoSize = true;
            this.labelX265.BackColor = System.Drawing.Color.Transparent;
            this.labelX265.Location = new System.Drawing.Point(887, 520);
            this.labelX265.Name = "labelX265";
            this.labelX265.Size = new System.Drawing.Size(24, 15);
            this.labelX265.TabIndex = 581;
            this.labelX265.Text = "شرح";
            // 
            // textboxX_fensaro252
            // 
            this.textboxX_fensaro252.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro252.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro252.Location = new System.Drawing.Point(67, 520);
            this.textboxX_fensaro252.MaxLength = 150;
            this.textboxX_fensaro252.Name = "textboxX_fensaro252";
            this.textboxX_fensaro252.Size = new System.Drawing.Size(783, 20);
            this.textboxX_fensaro252.TabIndex = 580;
            this.textboxX_fensaro252.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro252.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX266
            // 
            this.labelX266.AutoSize = true;
            this.labelX266.BackColor = System.Drawing.Color.Transparent;
            this.labelX266.Location = new System.Drawing.Point(165, 417);
            this.labelX266.Name = "labelX266";
            this.labelX266.Size = new System.Drawing.Size(50, 15);
            this.labelX266.TabIndex = 579;
            this.labelX266.Text = "تاریخ اعتبار";
            // 
            // buttonX31
            // 
            this.buttonX31.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX31.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX31.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX31.Location = new System.Drawing.Point(247, 468);
            this.buttonX31.Name = "buttonX31";
            this.buttonX31.Size = new System.Drawing.Size(92, 20);
            this.buttonX31.TabIndex = 578;
            this.buttonX31.Text = "حذف";
            // 
            // buttonX32
            // 
            this.buttonX32.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX32.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX32.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX32.Location = new System.Drawing.Point(67, 468);
            this.buttonX32.Name = "buttonX32";
            this.buttonX32.Size = new System.Drawing.Size(92, 20);
            this.buttonX32.TabIndex = 577;
            this.buttonX32.Text = "محاسبه";
            // 
            // textboxX_fensaro253
            // 
            this.textboxX_fensaro253.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro253.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro253.Location = new System.Drawing.Point(67, 416);
            this.textboxX_fensaro253.MaxLength = 150;
            this.textboxX_fensaro253.Name = "textboxX_fensaro253";
            this.textboxX_fensaro253.Size = new System.Drawing.Size(92, 20);
            this.textboxX_fensaro253.TabIndex = 576;
            this.textboxX_fensaro253.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro253.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro254
            // 
            this.textboxX_fensaro254.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro254.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro254.Location = new System.Drawing.Point(537, 416);
            this.textboxX_fensaro254.MaxLength = 150;
            this.textboxX_fensaro254.Name = "textboxX_fensaro254";
            this.textboxX_fensaro254.Size = new System.Drawing.Size(313, 20);
            this.textboxX_fensaro254.TabIndex = 574;
            this.textboxX_fensaro254.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro254.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // checkBoxX18
            // 
            this.checkBoxX18.AutoSize = true;
            this.checkBoxX18.BackColor = System.Drawing.Color.Transparent;
            this.checkBoxX18.Location = new System.Drawing.Point(758, 468);
            this.checkBoxX18.Name = "checkBoxX18";
            this.checkBoxX18.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.checkBoxX18.Size = new System.Drawing.Size(91, 15);
            this.checkBoxX18.TabIndex = 573;
            this.checkBoxX18.Text = "محاسبه دستی";
            // 
            // textboxX_fensaro255
            // 
            this.textboxX_fensaro255.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro255.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro255.Location = new System.Drawing.Point(247, 416);
            this.textboxX_fensaro255.MaxLength = 150;
            this.textboxX_fensaro255.Name = "textboxX_fensaro255";
            this.textboxX_fensaro255.Size = new System.Drawing.Size(92, 20);
            this.textboxX_fensaro255.TabIndex = 571;
            this.textboxX_fensaro255.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro255.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // tabItem20
            // 
            this.tabItem20.AttachedControl = this.tabControlPanel21;
            this.tabItem20.Name = "tabItem20";
            this.tabItem20.Text = "جریمه تخلیه نخاله";
            // 
            // tabControlPanel18
            // 
            this.tabControlPanel18.Controls.Add(this.labelX249);
            this.tabControlPanel18.Controls.Add(this.comboBoxEx25);
            this.tabControlPanel18.Controls.Add(this.labelX229);
            this.tabControlPanel18.Controls.Add(this.textboxX_fensaro215);
            this.tabControlPanel18.Controls.Add(this.textboxX_fensaro214);
            this.tabControlPanel18.Controls.Add(this.labelX228);
            this.tabControlPanel18.Controls.Add(this.labelX227);
            this.tabControlPanel18.Controls.Add(this.comboBoxEx23);
            this.tabControlPanel18.Controls.Add(this.textboxX_fensaro203);
            this.tabControlPanel18.Controls.Add(this.labelX210);
            this.tabControlPanel18.Controls.Add(this.textboxX_fensaro204);
            this.tabControlPanel18.Controls.Add(this.labelX214);
            this.tabControlPanel18.Controls.Add(this.labelX220);
            this.tabControlPanel18.Controls.Add(this.labelX221);
            this.tabControlPanel18.Controls.Add(this.textboxX_fensaro205);
            this.tabControlPanel18.Controls.Add(this.textboxX_fensaro206);
            this.tabControlPanel18.Controls.Add(this.labelX222);
            this.tabControlPanel18.Controls.Add(this.textboxX_fensaro207);
            this.tabControlPanel18.Controls.Add(this.labelX223);
            this.tabControlPanel18.Controls.Add(this.textboxX_fensaro208);
            this.tabControlPanel18.Controls.Add(this.labelX224);
            this.tabControlPanel18.Controls.Add(this.labelX225);
            this.tabControlPanel18.Controls.Add(this.textboxX_fensaro209);
            this.tabControlPanel18.Controls.Add(this.labelX226);
            this.tabControlPanel18.Controls.Add(this.buttonX25);
            this.tabControlPanel18.Controls.Add(this.buttonX26);
            this.tabControlPanel18.Controls.Add(this.textboxX_fensaro210);
            this.tabControlPanel18.Controls.Add(this.textboxX_fensaro211);
            this.tabControlPanel18.Controls.Add(this.checkBoxX15);
            this.tabControlPanel18.Controls.Add(this.textboxX_fensaro212);
            this.tabControlPanel18.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel18.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel18.Name = "tabControlPanel18";
            this.tabControlPanel18.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel18.Size = new System.Drawing.Size(1004, 560);
            this.tabControlPanel18.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel18.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel18.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel18.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel18.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel18.Style.GradientAngle = 90;
            this.tabControlPanel18.TabIndex = 17;
            this.tabControlPanel18.TabItem = this.tabItem17;
            // 
            // labelX249
            // 
            this.labelX249.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX249.AutoSize = true;
            this.labelX249.BackColor = System.Drawing.Color.Transparent;
            this.labelX249.Location = new System.Drawing.Point(431, 397);
            this.labelX249.Name = "labelX249";
            this.labelX249.Size = new System.Drawing.Size(60, 15);
            this.labelX249.TabIndex = 602;
            this.labelX249.Text = "کاربری عرصه";
            // 
            // comboBoxEx25
            // 
            this.comboBoxEx25.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx25.DisplayMember = "Text";
            this.comboBoxEx25.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx25.FormattingEnabled = true;
            this.comboBoxEx25.ItemHeight = 14;
            this.comboBoxEx25.Items.AddRange(new object[] {
            this.comboItem113,
            this.comboItem114,
            this.comboItem115});
            this.comboBoxEx25.Location = new System.Drawing.Point(86, 392);
            this.comboBoxEx25.Name = "comboBoxEx25";
            this.comboBoxEx25.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx25.Size = new System.Drawing.Size(315, 20);
            this.comboBoxEx25.TabIndex = 601;
            // 
            // comboItem113
            // 
            this.comboItem113.Text = "مسکونی";
            this.comboItem113.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem113.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem114
            // 
            this.comboItem114.Text = "تجاری";
            this.comboItem114.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem114.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem115
            // 
            this.comboItem115.Text = "اداری";
            this.comboItem115.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem115.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX229
            // 
            this.labelX229.AutoSize = true;
            this.labelX229.BackColor = System.Drawing.Color.Transparent;
            this.labelX229.Location = new System.Drawing.Point(875, 343);
            this.labelX229.Name = "labelX229";
            this.labelX229.Size = new System.Drawing.Size(102, 15);
            this.labelX229.TabIndex = 600;
            this.labelX229.Text = "شماره پلاک ثبتی ملک";
            // 
            // textboxX_fensaro215
            // 
            this.textboxX_fensaro215.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro215.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro215.Location = new System.Drawing.Point(556, 342);
            this.textboxX_fensaro215.MaxLength = 150;
            this.textboxX_fensaro215.Name = "textboxX_fensaro215";
            this.textboxX_fensaro215.Size = new System.Drawing.Size(313, 20);
            this.textboxX_fensaro215.TabIndex = 599;
            this.textboxX_fensaro215.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro215.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro214
            // 
            this.textboxX_fensaro214.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.textboxX_fensaro214.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro214.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro214.Location = new System.Drawing.Point(556, 394);
            this.textboxX_fensaro214.MaxLength = 150;
            this.textboxX_fensaro214.Name = "textboxX_fensaro214";
            this.textboxX_fensaro214.Size = new System.Drawing.Size(313, 20);
            this.textboxX_fensaro214.TabIndex = 597;
            this.textboxX_fensaro214.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro214.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.textboxX_fensaro214.WatermarkText = "انتخاب با F1";
            // 
            // labelX228
            // 
            this.labelX228.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX228.AutoSize = true;
            this.labelX228.BackColor = System.Drawing.Color.Transparent;
            this.labelX228.Location = new System.Drawing.Point(916, 395);
            this.labelX228.Name = "labelX228";
            this.labelX228.Size = new System.Drawing.Size(61, 15);
            this.labelX228.TabIndex = 596;
            this.labelX228.Text = "نوع ساختمان";
            // 
            // labelX227
            // 
            this.labelX227.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX227.AutoSize = true;
            this.labelX227.BackColor = System.Drawing.Color.Transparent;
            this.labelX227.Location = new System.Drawing.Point(913, 372);
            this.labelX227.Name = "labelX227";
            this.labelX227.Size = new System.Drawing.Size(64, 15);
            this.labelX227.TabIndex = 595;
            this.labelX227.Text = "کاربری اعیانی";
            // 
            // comboBoxEx23
            // 
            this.comboBoxEx23.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboBoxEx23.DisplayMember = "Text";
            this.comboBoxEx23.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboBoxEx23.FormattingEnabled = true;
            this.comboBoxEx23.ItemHeight = 14;
            this.comboBoxEx23.Items.AddRange(new object[] {
            this.comboItem106,
            this.comboItem107,
            this.comboItem108,
            this.comboItem109});
            this.comboBoxEx23.Location = new System.Drawing.Point(88, 368);
            this.comboBoxEx23.Name = "comboBoxEx23";
            this.comboBoxEx23.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.comboBoxEx23.Size = new System.Drawing.Size(781, 20);
            this.comboBoxEx23.TabIndex = 594;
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
            this.comboItem108.Text = "صنعتی - کارگاهی- خدماتی- آموزشی- بهداشتی- درمانی- تفریحی- ورزشی- فرهنگی- هتلدار" +
    "ی- گردشگری- حمل ونقل – انبار- پارکینگ عمومی ( توقفگاه ) و...";
            this.comboItem108.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem108.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem109
            // 
            this.comboItem109.Text = "کشاورزی ( دامداری ، دامپروری ، پرورش طیور و آبزیان ، پرورش گل وگیاه و....";
            this.comboItem109.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem109.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // textboxX_fensaro203
            // 
            this.textboxX_fensaro203.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro203.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro203.Location = new System.Drawing.Point(556, 420);
            this.textboxX_fensaro203.MaxLength = 150;
            this.textboxX_fensaro203.Name = "textboxX_fensaro203";
            this.textboxX_fensaro203.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro203.TabIndex = 593;
            this.textboxX_fensaro203.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro203.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX210
            // 
            this.labelX210.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX210.AutoSize = true;
            this.labelX210.BackColor = System.Drawing.Color.Transparent;
            this.labelX210.Location = new System.Drawing.Point(669, 424);
            this.labelX210.Name = "labelX210";
            this.labelX210.Size = new System.Drawing.Size(72, 15);
            this.labelX210.TabIndex = 592;
            this.labelX210.Text = "مساحت اعیانی";
            // 
            // textboxX_fensaro204
            // 
            this.textboxX_fensaro204.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro204.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro204.Location = new System.Drawing.Point(764, 420);
            this.textboxX_fensaro204.MaxLength = 150;
            this.textboxX_fensaro204.Name = "textboxX_fensaro204";
            this.textboxX_fensaro204.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro204.TabIndex = 590;
            this.textboxX_fensaro204.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro204.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX214
            // 
            this.labelX214.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX214.AutoSize = true;
            this.labelX214.BackColor = System.Drawing.Color.Transparent;
            this.labelX214.Location = new System.Drawing.Point(909, 421);
            this.labelX214.Name = "labelX214";
            this.labelX214.Size = new System.Drawing.Size(68, 15);
            this.labelX214.TabIndex = 589;
            this.labelX214.Text = "مساحت عرصه";
            // 
            // labelX220
            // 
            this.labelX220.AutoSize = true;
            this.labelX220.BackColor = System.Drawing.Color.Transparent;
            this.labelX220.Location = new System.Drawing.Point(428, 421);
            this.labelX220.Name = "labelX220";
            this.labelX220.Size = new System.Drawing.Size(62, 15);
            this.labelX220.TabIndex = 572;
            this.labelX220.Text = "تاریخ محاسبه";
            // 
            // labelX221
            // 
            this.labelX221.AutoSize = true;
            this.labelX221.BackColor = System.Drawing.Color.Transparent;
            this.labelX221.Location = new System.Drawing.Point(457, 343);
            this.labelX221.Name = "labelX221";
            this.labelX221.Size = new System.Drawing.Size(33, 15);
            this.labelX221.TabIndex = 575;
            this.labelX221.Text = "شخص";
            // 
            // textboxX_fensaro205
            // 
            this.textboxX_fensaro205.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro205.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro205.Location = new System.Drawing.Point(556, 473);
            this.textboxX_fensaro205.MaxLength = 150;
            this.textboxX_fensaro205.Name = "textboxX_fensaro205";
            this.textboxX_fensaro205.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro205.TabIndex = 588;
            this.textboxX_fensaro205.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro205.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro206
            // 
            this.textboxX_fensaro206.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro206.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro206.Location = new System.Drawing.Point(660, 473);
            this.textboxX_fensaro206.MaxLength = 150;
            this.textboxX_fensaro206.Name = "textboxX_fensaro206";
            this.textboxX_fensaro206.Size = new System.Drawing.Size(42, 20);
            this.textboxX_fensaro206.TabIndex = 587;
            this.textboxX_fensaro206.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro206.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX222
            // 
            this.labelX222.AutoSize = true;
            this.labelX222.BackColor = System.Drawing.Color.Transparent;
            this.labelX222.Location = new System.Drawing.Point(406, 473);
            this.labelX222.Name = "labelX222";
            this.labelX222.Size = new System.Drawing.Size(84, 15);
            this.labelX222.TabIndex = 586;
            this.labelX222.Text = "مبلغ پس از تخفیف";
            // 
            // textboxX_fensaro207
            // 
            this.textboxX_fensaro207.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro207.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro207.Location = new System.Drawing.Point(86, 472);
            this.textboxX_fensaro207.MaxLength = 150;
            this.textboxX_fensaro207.Name = "textboxX_fensaro207";
            this.textboxX_fensaro207.Size = new System.Drawing.Size(315, 20);
            this.textboxX_fensaro207.TabIndex = 585;
            this.textboxX_fensaro207.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro207.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX223
            // 
            this.labelX223.AutoSize = true;
            this.labelX223.BackColor = System.Drawing.Color.Transparent;
            this.labelX223.Location = new System.Drawing.Point(708, 474);
            this.labelX223.Name = "labelX223";
            this.labelX223.Size = new System.Drawing.Size(32, 15);
            this.labelX223.TabIndex = 584;
            this.labelX223.Text = "تخفیف";
            // 
            // textboxX_fensaro208
            // 
            this.textboxX_fensaro208.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro208.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro208.Location = new System.Drawing.Point(764, 472);
            this.textboxX_fensaro208.MaxLength = 150;
            this.textboxX_fensaro208.Name = "textboxX_fensaro208";
            this.textboxX_fensaro208.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro208.TabIndex = 583;
            this.textboxX_fensaro208.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro208.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX224
            // 
            this.labelX224.AutoSize = true;
            this.labelX224.BackColor = System.Drawing.Color.Transparent;
            this.labelX224.Location = new System.Drawing.Point(922, 474);
            this.labelX224.Name = "labelX224";
            this.labelX224.Size = new System.Drawing.Size(55, 15);
            this.labelX224.TabIndex = 582;
            this.labelX224.Text = "مبلغ عوارض";
            // 
            // labelX225
            // 
            this.labelX225.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX225.AutoSize = true;
            this.labelX225.BackColor = System.Drawing.Color.Transparent;
            this.labelX225.Location = new System.Drawing.Point(953, 499);
            this.labelX225.Name = "labelX225";
            this.labelX225.Size = new System.Drawing.Size(24, 15);
            this.labelX225.TabIndex = 581;
            this.labelX225.Text = "شرح";
            // 
            // textboxX_fensaro209
            // 
            this.textboxX_fensaro209.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro209.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro209.Location = new System.Drawing.Point(86, 498);
            this.textboxX_fensaro209.MaxLength = 150;
            this.textboxX_fensaro209.Name = "textboxX_fensaro209";
            this.textboxX_fensaro209.Size = new System.Drawing.Size(783, 20);
            this.textboxX_fensaro209.TabIndex = 580;
            this.textboxX_fensaro209.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro209.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX226
            // 
            this.labelX226.AutoSize = true;
            this.labelX226.BackColor = System.Drawing.Color.Transparent;
            this.labelX226.Location = new System.Drawing.Point(208, 421);
            this.labelX226.Name = "labelX226";
            this.labelX226.Size = new System.Drawing.Size(50, 15);
            this.labelX226.TabIndex = 579;
            this.labelX226.Text = "تاریخ اعتبار";
            // 
            // buttonX25
            // 
            this.buttonX25.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX25.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX25.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX25.Location = new System.Drawing.Point(288, 446);
            this.buttonX25.Name = "buttonX25";
            this.buttonX25.Size = new System.Drawing.Size(113, 20);
            this.buttonX25.TabIndex = 578;
            this.buttonX25.Text = "حذف";
            // 
            // buttonX26
            // 
            this.buttonX26.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX26.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX26.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX26.Location = new System.Drawing.Point(88, 443);
            this.buttonX26.Name = "buttonX26";
            this.buttonX26.Size = new System.Drawing.Size(112, 20);
            this.buttonX26.TabIndex = 577;
            this.buttonX26.Text = "محاسبه";
            // 
            // textboxX_fensaro210
            // 
            this.textboxX_fensaro210.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro210.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro210.Location = new System.Drawing.Point(88, 418);
            this.textboxX_fensaro210.MaxLength = 150;
            this.textboxX_fensaro210.Name = "textboxX_fensaro210";
            this.textboxX_fensaro210.Size = new System.Drawing.Size(114, 20);
            this.textboxX_fensaro210.TabIndex = 576;
            this.textboxX_fensaro210.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro210.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro211
            // 
            this.textboxX_fensaro211.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro211.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro211.Location = new System.Drawing.Point(88, 342);
            this.textboxX_fensaro211.MaxLength = 150;
            this.textboxX_fensaro211.Name = "textboxX_fensaro211";
            this.textboxX_fensaro211.Size = new System.Drawing.Size(313, 20);
            this.textboxX_fensaro211.TabIndex = 574;
            this.textboxX_fensaro211.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro211.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // checkBoxX15
            // 
            this.checkBoxX15.AutoSize = true;
            this.checkBoxX15.BackColor = System.Drawing.Color.Transparent;
            this.checkBoxX15.Location = new System.Drawing.Point(778, 446);
            this.checkBoxX15.Name = "checkBoxX15";
            this.checkBoxX15.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.checkBoxX15.Size = new System.Drawing.Size(91, 15);
            this.checkBoxX15.TabIndex = 573;
            this.checkBoxX15.Text = "محاسبه دستی";
            // 
            // textboxX_fensaro212
            // 
            this.textboxX_fensaro212.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro212.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro212.Location = new System.Drawing.Point(287, 418);
            this.textboxX_fensaro212.MaxLength = 150;
            this.textboxX_fensaro212.Name = "textboxX_fensaro212";
            this.textboxX_fensaro212.Size = new System.Drawing.Size(114, 20);
            this.textboxX_fensaro212.TabIndex = 571;
            this.textboxX_fensaro212.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro212.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // tabItem17
            // 
            this.tabItem17.AttachedControl = this.tabControlPanel18;
            this.tabItem17.Name = "tabItem17";
            this.tabItem17.Text = "عوارض سطح روستا";
            // 
            // tabControlPanel16
            // 
            this.tabControlPanel16.Controls.Add(this.tabControlPanel17);
            this.tabControlPanel16.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel16.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel16.Name = "tabControlPanel16";
            this.tabControlPanel16.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel16.Size = new System.Drawing.Size(1004, 560);
            this.tabControlPanel16.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel16.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel16.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel16.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel16.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel16.Style.GradientAngle = 90;
            this.tabControlPanel16.TabIndex = 16;
            this.tabControlPanel16.TabItem = this.tabItem16;
            // 
            // tabControlPanel17
            // 
            this.tabControlPanel17.Controls.Add(this.textboxX_fensaro194);
            this.tabControlPanel17.Controls.Add(this.labelX209);
            this.tabControlPanel17.Controls.Add(this.checkBoxX13);
            this.tabControlPanel17.Controls.Add(this.textboxX_fensaro193);
            this.tabControlPanel17.Controls.Add(this.labelX211);
            this.tabControlPanel17.Controls.Add(this.labelX212);
            this.tabControlPanel17.Controls.Add(this.labelX213);
            this.tabControlPanel17.Controls.Add(this.textboxX_fensaro195);
            this.tabControlPanel17.Controls.Add(this.textboxX_fensaro196);
            this.tabControlPanel17.Controls.Add(this.labelX215);
            this.tabControlPanel17.Controls.Add(this.textboxX_fensaro197);
            this.tabControlPanel17.Controls.Add(this.labelX216);
            this.tabControlPanel17.Controls.Add(this.textboxX_fensaro198);
            this.tabControlPanel17.Controls.Add(this.labelX217);
            this.tabControlPanel17.Controls.Add(this.labelX218);
            this.tabControlPanel17.Controls.Add(this.textboxX_fensaro199);
            this.tabControlPanel17.Controls.Add(this.labelX219);
            this.tabControlPanel17.Controls.Add(this.buttonX23);
            this.tabControlPanel17.Controls.Add(this.buttonX24);
            this.tabControlPanel17.Controls.Add(this.textboxX_fensaro200);
            this.tabControlPanel17.Controls.Add(this.textboxX_fensaro201);
            this.tabControlPanel17.Controls.Add(this.checkBoxX12);
            this.tabControlPanel17.Controls.Add(this.textboxX_fensaro202);
            this.tabControlPanel17.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel17.Location = new System.Drawing.Point(1, 1);
            this.tabControlPanel17.Name = "tabControlPanel17";
            this.tabControlPanel17.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel17.Size = new System.Drawing.Size(1002, 558);
            this.tabControlPanel17.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel17.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel17.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel17.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel17.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel17.Style.GradientAngle = 90;
            this.tabControlPanel17.TabIndex = 16;
            this.tabControlPanel17.TabItem = this.tabItem15;
            // 
            // textboxX_fensaro194
            // 
            this.textboxX_fensaro194.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro194.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro194.Location = new System.Drawing.Point(525, 428);
            this.textboxX_fensaro194.MaxLength = 150;
            this.textboxX_fensaro194.Name = "textboxX_fensaro194";
            this.textboxX_fensaro194.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro194.TabIndex = 570;
            this.textboxX_fensaro194.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro194.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX209
            // 
            this.labelX209.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX209.AutoSize = true;
            this.labelX209.BackColor = System.Drawing.Color.Transparent;
            this.labelX209.Location = new System.Drawing.Point(652, 429);
            this.labelX209.Name = "labelX209";
            this.labelX209.Size = new System.Drawing.Size(57, 15);
            this.labelX209.TabIndex = 569;
            this.labelX209.Text = "درصد اضافی";
            // 
            // checkBoxX13
            // 
            this.checkBoxX13.AutoSize = true;
            this.checkBoxX13.BackColor = System.Drawing.Color.Transparent;
            this.checkBoxX13.Location = new System.Drawing.Point(269, 431);
            this.checkBoxX13.Name = "checkBoxX13";
            this.checkBoxX13.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.checkBoxX13.Size = new System.Drawing.Size(58, 15);
            this.checkBoxX13.TabIndex = 568;
            this.checkBoxX13.Text = "غیر عمد";
            // 
            // textboxX_fensaro193
            // 
            this.textboxX_fensaro193.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro193.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro193.Location = new System.Drawing.Point(733, 428);
            this.textboxX_fensaro193.MaxLength = 150;
            this.textboxX_fensaro193.Name = "textboxX_fensaro193";
            this.textboxX_fensaro193.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro193.TabIndex = 567;
            this.textboxX_fensaro193.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro193.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX211
            // 
            this.labelX211.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX211.AutoSize = true;
            this.labelX211.BackColor = System.Drawing.Color.Transparent;
            this.labelX211.Location = new System.Drawing.Point(850, 429);
            this.labelX211.Name = "labelX211";
            this.labelX211.Size = new System.Drawing.Size(49, 15);
            this.labelX211.TabIndex = 563;
            this.labelX211.Text = "عمر درخت";
            // 
            // labelX212
            // 
            this.labelX212.AutoSize = true;
            this.labelX212.BackColor = System.Drawing.Color.Transparent;
            this.labelX212.Location = new System.Drawing.Point(355, 403);
            this.labelX212.Name = "labelX212";
            this.labelX212.Size = new System.Drawing.Size(62, 15);
            this.labelX212.TabIndex = 546;
            this.labelX212.Text = "تاریخ محاسبه";
            // 
            // labelX213
            // 
            this.labelX213.AutoSize = true;
            this.labelX213.BackColor = System.Drawing.Color.Transparent;
            this.labelX213.Location = new System.Drawing.Point(866, 403);
            this.labelX213.Name = "labelX213";
            this.labelX213.Size = new System.Drawing.Size(33, 15);
            this.labelX213.TabIndex = 549;
            this.labelX213.Text = "شخص";
            // 
            // textboxX_fensaro195
            // 
            this.textboxX_fensaro195.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro195.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro195.Location = new System.Drawing.Point(525, 481);
            this.textboxX_fensaro195.MaxLength = 150;
            this.textboxX_fensaro195.Name = "textboxX_fensaro195";
            this.textboxX_fensaro195.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro195.TabIndex = 562;
            this.textboxX_fensaro195.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro195.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro196
            // 
            this.textboxX_fensaro196.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro196.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro196.Location = new System.Drawing.Point(629, 481);
            this.textboxX_fensaro196.MaxLength = 150;
            this.textboxX_fensaro196.Name = "textboxX_fensaro196";
            this.textboxX_fensaro196.Size = new System.Drawing.Size(42, 20);
            this.textboxX_fensaro196.TabIndex = 561;
            this.textboxX_fensaro196.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro196.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX215
            // 
            this.labelX215.AutoSize = true;
            this.labelX215.BackColor = System.Drawing.Color.Transparent;
            this.labelX215.Location = new System.Drawing.Point(333, 482);
            this.labelX215.Name = "labelX215";
            this.labelX215.Size = new System.Drawing.Size(84, 15);
            this.labelX215.TabIndex = 560;
            this.labelX215.Text = "مبلغ پس از تخفیف";
            // 
            // textboxX_fensaro197
            // 
            this.textboxX_fensaro197.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro197.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro197.Location = new System.Drawing.Point(55, 480);
            this.textboxX_fensaro197.MaxLength = 150;
            this.textboxX_fensaro197.Name = "textboxX_fensaro197";
            this.textboxX_fensaro197.Size = new System.Drawing.Size(272, 20);
            this.textboxX_fensaro197.TabIndex = 559;
            this.textboxX_fensaro197.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro197.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX216
            // 
            this.labelX216.AutoSize = true;
            this.labelX216.BackColor = System.Drawing.Color.Transparent;
            this.labelX216.Location = new System.Drawing.Point(677, 482);
            this.labelX216.Name = "labelX216";
            this.labelX216.Size = new System.Drawing.Size(32, 15);
            this.labelX216.TabIndex = 558;
            this.labelX216.Text = "تخفیف";
            // 
            // textboxX_fensaro198
            // 
            this.textboxX_fensaro198.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro198.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro198.Location = new System.Drawing.Point(733, 480);
            this.textboxX_fensaro198.MaxLength = 150;
            this.textboxX_fensaro198.Name = "textboxX_fensaro198";
            this.textboxX_fensaro198.Size = new System.Drawing.Size(105, 20);
            this.textboxX_fensaro198.TabIndex = 557;
            this.textboxX_fensaro198.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro198.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX217
            // 
            this.labelX217.AutoSize = true;
            this.labelX217.BackColor = System.Drawing.Color.Transparent;
            this.labelX217.Location = new System.Drawing.Point(844, 482);
            this.labelX217.Name = "labelX217";
            this.labelX217.Size = new System.Drawing.Size(55, 15);
            this.labelX217.TabIndex = 556;
            this.labelX217.Text = "مبلغ عوارض";
            // 
            // labelX218
            // 
            this.labelX218.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX218.AutoSize = true;
            this.labelX218.BackColor = System.Drawing.Color.Transparent;
            this.labelX218.Location = new System.Drawing.Point(875, 506);
            this.labelX218.Name = "labelX218";
            this.labelX218.Size = new System.Drawing.Size(24, 15);
            this.labelX218.TabIndex = 555;
            this.labelX218.Text = "شرح";
            // 
            // textboxX_fensaro199
            // 
            this.textboxX_fensaro199.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro199.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro199.Location = new System.Drawing.Point(55, 506);
            this.textboxX_fensaro199.MaxLength = 150;
            this.textboxX_fensaro199.Name = "textboxX_fensaro199";
            this.textboxX_fensaro199.Size = new System.Drawing.Size(783, 20);
            this.textboxX_fensaro199.TabIndex = 554;
            this.textboxX_fensaro199.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro199.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // labelX219
            // 
            this.labelX219.AutoSize = true;
            this.labelX219.BackColor = System.Drawing.Color.Transparent;
            this.labelX219.Location = new System.Drawing.Point(153, 403);
            this.labelX219.Name = "labelX219";
            this.labelX219.Size = new System.Drawing.Size(50, 15);
            this.labelX219.TabIndex = 553;
            this.labelX219.Text = "تاریخ اعتبار";
            // 
            // buttonX23
            // 
            this.buttonX23.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX23.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX23.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX23.Location = new System.Drawing.Point(235, 454);
            this.buttonX23.Name = "buttonX23";
            this.buttonX23.Size = new System.Drawing.Size(92, 20);
            this.buttonX23.TabIndex = 552;
            this.buttonX23.Text = "حذف";
            // 
            // buttonX24
            // 
            this.buttonX24.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX24.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX24.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right;
            this.buttonX24.Location = new System.Drawing.Point(55, 454);
            this.buttonX24.Name = "buttonX24";
            this.buttonX24.Size = new System.Drawing.Size(92, 20);
            this.buttonX24.TabIndex = 551;
            this.buttonX24.Text = "محاسبه";
            // 
            // textboxX_fensaro200
            // 
            this.textboxX_fensaro200.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro200.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro200.Location = new System.Drawing.Point(55, 402);
            this.textboxX_fensaro200.MaxLength = 150;
            this.textboxX_fensaro200.Name = "textboxX_fensaro200";
            this.textboxX_fensaro200.Size = new System.Drawing.Size(92, 20);
            this.textboxX_fensaro200.TabIndex = 550;
            this.textboxX_fensaro200.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro200.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // 
            // textboxX_fensaro201
            // 
            this.textboxX_fensaro201.Border.Class = "TextBoxBorder";
            this.textboxX_fensaro201.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.textboxX_fensaro201.Location = new System.Drawing.Point(525, 402);
            this.textboxX_fensaro201.MaxLength = 150;
            this.textboxX_fensaro201.Name = "textboxX_fensaro201";
            this.textboxX_fensaro201.Size = new System.Drawing.Size(313, 20);
            this.textboxX_fensaro201.TabIndex = 548;
            this.textboxX_fensaro201.TypeAll = fensaro.TypeAll.number;
            this.textboxX_fensaro201.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
        }
    }
}
