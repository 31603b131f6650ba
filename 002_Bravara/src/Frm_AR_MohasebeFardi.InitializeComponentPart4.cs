/*
 * Sets positions, styles, grid columns, combo items and event handlers on the form's controls.
 */
namespace Bravara
{
    using System;
    using System.Windows.Forms;
    using System.Drawing;

    public partial class Frm_AR_MohasebeFardi : Form
    {
        private void InitializeComponentPart4()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_MohasebeFardi));
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle1 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle2 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle3 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle4 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle5 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle6 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle7 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle8 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle9 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle10 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle11 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle12 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle13 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle14 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle15 = new System.Windows.Forms.DataGridViewCellStyle();

            // comboTakhfif3
            this.comboTakhfif3.Size = new System.Drawing.Size(125, 20);
            this.comboTakhfif3.TabIndex = 10000137;
            this.comboTakhfif3.SelectedIndexChanged += new System.EventHandler(this.comboTakhfif3_SelectedIndexChanged);

            // comboItem146
            this.comboItem146.Text = "افراد بهزیستی";
            this.comboItem146.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem146.TextLineAlignment = System.Drawing.StringAlignment.Far;

            // comboItem147
            this.comboItem147.Text = "کمیته امداد";
            this.comboItem147.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem147.TextLineAlignment = System.Drawing.StringAlignment.Far;

            // comboItem148
            this.comboItem148.Text = "مجوز شورا";
            this.comboItem148.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem148.TextLineAlignment = System.Drawing.StringAlignment.Far;

            // comboItem149
            this.comboItem149.Text = "ندارد";
            this.comboItem149.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem149.TextLineAlignment = System.Drawing.StringAlignment.Far;

            // labelX194
            this.labelX194.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX194.AutoSize = true;
            this.labelX194.BackColor = System.Drawing.Color.Transparent;
            this.labelX194.Location = new System.Drawing.Point(693, 295);
            this.labelX194.Name = "labelX194";
            this.labelX194.Size = new System.Drawing.Size(63, 15);
            this.labelX194.TabIndex = 10000138;
            this.labelX194.Text = "شرایط تخفیف";

            // dataGridView1
            this.dataGridView1.AllowUserToAddRows = false;
            this.dataGridView1.AllowUserToDeleteRows = false;
            this.dataGridView1.AllowUserToResizeColumns = false;
            this.dataGridView1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.dataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke;
            dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter;
            dataGridViewCellStyle1.BackColor = System.Drawing.Color.Gainsboro;
            dataGridViewCellStyle1.Font = new System.Drawing.Font("Tahoma", 8f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 178);
            dataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText;
            dataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Control;
            dataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridView1.ColumnHeadersDefaultCellStyle = dataGridViewCellStyle1;
            this.dataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView1.Columns.AddRange(new System.Windows.Forms.DataGridViewColumn[] {
                this.dataGridViewTextBoxColumn1,
                this.dataGridViewTextBoxColumn2,
                this.dataGridViewTextBoxColumn3,
                this.dataGridViewTextBoxColumn4,
                this.dataGridViewTextBoxColumn5,
                this.dataGridViewTextBoxColumn6,
                this.dataGridViewTextBoxColumn7,
                this.dataGridViewTextBoxColumn8,
                this.dataGridViewTextBoxColumn9,
                this.dataGridViewTextBoxColumn10,
                this.dataGridViewTextBoxColumn11,
                this.dataGridViewTextBoxColumn12,
                this.dataGridViewTextBoxColumn13});
            dataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            dataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle2.Font = new System.Drawing.Font("Tahoma", 8f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 178);
            dataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.InactiveCaptionText;
            dataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText;
            dataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.False;
            this.dataGridView1.DefaultCellStyle = dataGridViewCellStyle2;
            this.dataGridView1.EnableHeadersVisualStyles = false;
            this.dataGridView1.GridColor = System.Drawing.SystemColors.AppWorkspace;
            this.dataGridView1.Location = new System.Drawing.Point(9, 116);
            this.dataGridView1.Name = "dataGridView1";
            dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft;
            dataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.ControlLight;
            dataGridViewCellStyle3.Font = new System.Drawing.Font("Tahoma", 8f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 178);
            dataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText;
            dataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight;
            dataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText;
            dataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridView1.RowHeadersDefaultCellStyle = dataGridViewCellStyle3;
            this.dataGridView1.RowHeadersVisible = false;
            dataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window;
            dataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black;
            dataGridViewCellStyle4.Padding = new System.Windows.Forms.Padding(1);
            dataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.LightSkyBlue;
            dataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black;
            dataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridView1.RowsDefaultCellStyle = dataGridViewCellStyle4;
            this.dataGridView1.ShowCellToolTips = false;
            this.dataGridView1.Size = new System.Drawing.Size(1001, 98);
            this.dataGridView1.TabIndex = 10000133;
            this.dataGridView1.CellEndEdit += new System.Windows.Forms.DataGridViewCellEventHandler(this.dataGridView1_CellEndEdit);


            // dataGridViewTextBoxColumn1
            this.dataGridViewTextBoxColumn1.Frozen = true;
            this.dataGridViewTextBoxColumn1.HeaderText = "R";
            this.dataGridViewTextBoxColumn1.Name = "dataGridViewTextBoxColumn1";
            this.dataGridViewTextBoxColumn1.Visible = false;

            // dataGridViewTextBoxColumn2
            this.dataGridViewTextBoxColumn2.Frozen = true;
            this.dataGridViewTextBoxColumn2.HeaderText = "طبقه";
            this.dataGridViewTextBoxColumn2.Name = "dataGridViewTextBoxColumn2";
            this.dataGridViewTextBoxColumn2.ReadOnly = true;
            this.dataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn2.Width = 150;

            // dataGridViewTextBoxColumn3
            dataGridViewCellStyle5.Format = "N2";
            dataGridViewCellStyle5.NullValue = "0";
            this.dataGridViewTextBoxColumn3.DefaultCellStyle = dataGridViewCellStyle5;
            this.dataGridViewTextBoxColumn3.HeaderText = "مساحت";
            this.dataGridViewTextBoxColumn3.Name = "dataGridViewTextBoxColumn3";
            this.dataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;

            // dataGridViewTextBoxColumn4
            dataGridViewCellStyle6.Format = "N2";
            dataGridViewCellStyle6.NullValue = "0";
            this.dataGridViewTextBoxColumn4.DefaultCellStyle = dataGridViewCellStyle6;
            this.dataGridViewTextBoxColumn4.HeaderText = "پیش آمدگی به شارع روباز";
            this.dataGridViewTextBoxColumn4.Name = "dataGridViewTextBoxColumn4";
            this.dataGridViewTextBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn4.Width = 150;

            // dataGridViewTextBoxColumn5
            dataGridViewCellStyle7.Format = "N2";
            dataGridViewCellStyle7.NullValue = "0";
            this.dataGridViewTextBoxColumn5.DefaultCellStyle = dataGridViewCellStyle7;
            this.dataGridViewTextBoxColumn5.HeaderText = "پیش آمدگی به شارع سرپوشیده";
            this.dataGridViewTextBoxColumn5.Name = "dataGridViewTextBoxColumn5";
            this.dataGridViewTextBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn5.Width = 170;

            // dataGridViewTextBoxColumn6
            dataGridViewCellStyle8.Format = "N2";
            dataGridViewCellStyle8.NullValue = "0";
            this.dataGridViewTextBoxColumn6.DefaultCellStyle = dataGridViewCellStyle8;
            this.dataGridViewTextBoxColumn6.HeaderText = "پیش آمدگی به حیاط روباز";
            this.dataGridViewTextBoxColumn6.Name = "dataGridViewTextBoxColumn6";
            this.dataGridViewTextBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn6.Width = 150;

            // dataGridViewTextBoxColumn7
            dataGridViewCellStyle9.Format = "N2";
            dataGridViewCellStyle9.NullValue = "0";
            this.dataGridViewTextBoxColumn7.DefaultCellStyle = dataGridViewCellStyle9;
            this.dataGridViewTextBoxColumn7.HeaderText = "پیش آمدگی به حیاط  سرپوشیده";
            this.dataGridViewTextBoxColumn7.Name = "dataGridViewTextBoxColumn7";
            this.dataGridViewTextBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.True;
            this.dataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn7.Width = 180;

            // dataGridViewTextBoxColumn8
            dataGridViewCellStyle10.Format = "N0";
            dataGridViewCellStyle10.NullValue = "0";
            this.dataGridViewTextBoxColumn8.DefaultCellStyle = dataGridViewCellStyle10;
            this.dataGridViewTextBoxColumn8.HeaderText = "جمع عوارض";
            this.dataGridViewTextBoxColumn8.Name = "dataGridViewTextBoxColumn8";
            this.dataGridViewTextBoxColumn8.ReadOnly = true;
            this.dataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn8.Width = 120;

            // dataGridViewTextBoxColumn9
            dataGridViewCellStyle11.Format = "N0";
            dataGridViewCellStyle11.NullValue = "0";
            this.dataGridViewTextBoxColumn9.DefaultCellStyle = dataGridViewCellStyle11;
            this.dataGridViewTextBoxColumn9.HeaderText = "مبلغ عوارض";
            this.dataGridViewTextBoxColumn9.Name = "dataGridViewTextBoxColumn9";
            this.dataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn9.Width = 120;

            // dataGridViewTextBoxColumn10
            dataGridViewCellStyle12.Format = "N0";
            dataGridViewCellStyle12.NullValue = "0";
            this.dataGridViewTextBoxColumn10.DefaultCellStyle = dataGridViewCellStyle12;
            this.dataGridViewTextBoxColumn10.HeaderText = "مبلغ پیش آمدگی به شارع روباز";
            this.dataGridViewTextBoxColumn10.Name = "dataGridViewTextBoxColumn10";
            this.dataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn10.Width = 200;

            // dataGridViewTextBoxColumn11
            dataGridViewCellStyle13.Format = "N0";
            dataGridViewCellStyle13.NullValue = "0";
            this.dataGridViewTextBoxColumn11.DefaultCellStyle = dataGridViewCellStyle13;
            this.dataGridViewTextBoxColumn11.HeaderText = "مبلغ پیش آمدگی به شارع سرپوشیده";
            this.dataGridViewTextBoxColumn11.Name = "dataGridViewTextBoxColumn11";
            this.dataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn11.Width = 220;

            // dataGridViewTextBoxColumn12
            dataGridViewCellStyle14.Format = "N0";
            dataGridViewCellStyle14.NullValue = "0";
            this.dataGridViewTextBoxColumn12.DefaultCellStyle = dataGridViewCellStyle14;
            this.dataGridViewTextBoxColumn12.HeaderText = "مبلغ پیش آمدگی به حیاط روباز";
            this.dataGridViewTextBoxColumn12.Name = "dataGridViewTextBoxColumn12";
            this.dataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn12.Width = 200;

            // dataGridViewTextBoxColumn13
            dataGridViewCellStyle15.Format = "N0";
            dataGridViewCellStyle15.NullValue = "0";
            this.dataGridViewTextBoxColumn13.DefaultCellStyle = dataGridViewCellStyle15;
            this.dataGridViewTextBoxColumn13.HeaderText = "مبلغ پیش آمدگی به حیاط  سرپوشیده";
            this.dataGridViewTextBoxColumn13.Name = "dataGridViewTextBoxColumn13";
            this.dataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.dataGridViewTextBoxColumn13.Width = 220;

            // TMahT
            this.TMahT.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMahT.BackColor = System.Drawing.Color.White;
            this.TMahT.Border.Class = "TextBoxBorder";
            this.TMahT.Enabled = false;
            this.TMahT.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMahT.Location = new System.Drawing.Point(498, 40);
            this.TMahT.MaxLength = 150;
            this.TMahT.Name = "TMahT";
            this.TMahT.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TMahT.Size = new System.Drawing.Size(105, 20);
            this.TMahT.TabIndex = 4;
            this.TMahT.TypeAll = fensaro.TypeAll.Persian;
            this.TMahT.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;

            // labelX24
            this.labelX24.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX24.AutoSize = true;
            this.labelX24.BackColor = System.Drawing.Color.Transparent;
            this.labelX24.Location = new System.Drawing.Point(617, 41);
            this.labelX24.Name = "labelX24";
            this.labelX24.Size = new System.Drawing.Size(66, 15);
            this.labelX24.TabIndex = 446;
            this.labelX24.Text = "تعداد ماه تاخیر";

            // labelX42
            this.labelX42.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX42.AutoSize = true;
            this.labelX42.BackColor = System.Drawing.Color.Transparent;
            this.labelX42.ForeColor = System.Drawing.Color.Red;
            this.labelX42.Location = new System.Drawing.Point(617, 345);
            this.labelX42.Name = "labelX42";
            this.labelX42.Size = new System.Drawing.Size(202, 15);
            this.labelX42.TabIndex = 444;
            this.labelX42.Text = "حداکثر تا 50% عوارض زمان صدور تمدید پروانه";

            // labelX43
            this.labelX43.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX43.AutoSize = true;
            this.labelX43.BackColor = System.Drawing.Color.Transparent;
            this.labelX43.Location = new System.Drawing.Point(866, 268);
            this.labelX43.Name = "labelX43";
            this.labelX43.Size = new System.Drawing.Size(140, 15);
            this.labelX43.TabIndex = 443;
            this.labelX43.Text = "ضریب جریمه تمدید برای هر ماه";

            // labelX44
            this.labelX44.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX44.AutoSize = true;
            this.labelX44.BackColor = System.Drawing.Color.Transparent;
            this.labelX44.Location = new System.Drawing.Point(499, 268);
            this.labelX44.Name = "labelX44";
            this.labelX44.Size = new System.Drawing.Size(113, 15);
            this.labelX44.TabIndex = 442;
            this.labelX44.Text = "مبلغ تاخیر در تمدید پروانه";

            // TMabGT
            this.TMabGT.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabGT.BackColor = System.Drawing.Color.White;
            this.TMabGT.Border.Class = "TextBoxBorder";
            this.TMabGT.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabGT.Location = new System.Drawing.Point(380, 267);
            this.TMabGT.MaxLength = 15;
            this.TMabGT.Name = "TMabGT";
            this.TMabGT.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TMabGT.Size = new System.Drawing.Size(98, 20);
            this.TMabGT.TabIndex = 26;
            this.TMabGT.TypeAll = fensaro.TypeAll.Decimal;
            this.TMabGT.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // TZaribGT
            this.TZaribGT.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TZaribGT.BackColor = System.Drawing.Color.White;
            this.TZaribGT.Border.Class = "TextBoxBorder";
            this.TZaribGT.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TZaribGT.Location = new System.Drawing.Point(757, 267);
            this.TZaribGT.MaxLength = 2;
            this.TZaribGT.Name = "TZaribGT";
            this.TZaribGT.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TZaribGT.Size = new System.Drawing.Size(105, 20);
            this.TZaribGT.TabIndex = 25;
            this.TZaribGT.Text = "2";
            this.TZaribGT.TypeAll = fensaro.TypeAll.number;
            this.TZaribGT.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TZaribGT.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TZaribGT_KeyPress);
            this.TZaribGT.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TZaribGT_KeyUp);

            // TDateTTa
            this.TDateTTa.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateTTa.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDateTTa.Border.Class = "TextBoxBorder";
            this.TDateTTa.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDateTTa.Location = new System.Drawing.Point(7, 30);
            this.TDateTTa.MaxLength = 10;
            this.TDateTTa.Name = "TDateTTa";
            this.TDateTTa.NoeEjbariAll = fensaro.NoeEjbariAll.NotEmpty;
            this.TDateTTa.Size = new System.Drawing.Size(83, 20);
            this.TDateTTa.TabIndex = 6;
            this.TDateTTa.TypeAll = fensaro.TypeAll.Date;
            this.TDateTTa.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDateTTa.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TDateTTa_KeyUp);

            // labelX45
            this.labelX45.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX45.AutoSize = true;
            this.labelX45.BackColor = System.Drawing.Color.Transparent;
            this.labelX45.Location = new System.Drawing.Point(93, 31);
            this.labelX45.Name = "labelX45";
            this.labelX45.Size = new System.Drawing.Size(57, 15);
            this.labelX45.TabIndex = 438;
            this.labelX45.Text = "تاریخ تاخیر تا";

            // labelX62
            this.labelX62.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX62.AutoSize = true;
            this.labelX62.BackColor = System.Drawing.Color.Transparent;
            this.labelX62.Location = new System.Drawing.Point(270, 31);
            this.labelX62.Name = "labelX62";
            this.labelX62.Size = new System.Drawing.Size(57, 15);
            this.labelX62.TabIndex = 437;
            this.labelX62.Text = "تاریخ تاخیر از";

            // TDateTAs
            this.TDateTAs.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDateTAs.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDateTAs.Border.Class = "TextBoxBorder";
            this.TDateTAs.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDateTAs.Location = new System.Drawing.Point(161, 30);
            this.TDateTAs.MaxLength = 10;
            this.TDateTAs.Name = "TDateTAs";
            this.TDateTAs.NoeEjbariAll = fensaro.NoeEjbariAll.NotEmpty;
            this.TDateTAs.Size = new System.Drawing.Size(99, 20);
            this.TDateTAs.TabIndex = 5;
            this.TDateTAs.TypeAll = fensaro.TypeAll.Date;
            this.TDateTAs.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDateTAs.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TDateTAs_KeyUp);

            // TShSabti1
            this.TShSabti1.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TShSabti1.BackColor = System.Drawing.Color.LemonChiffon;
            this.TShSabti1.Border.Class = "TextBoxBorder";
            this.TShSabti1.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TShSabti1.Location = new System.Drawing.Point(498, 14);
            this.TShSabti1.MaxLength = 150;
            this.TShSabti1.Name = "TShSabti1";
            this.TShSabti1.NoeEjbariAll = fensaro.NoeEjbariAll.NotEmpty;
            this.TShSabti1.ReadOnly = true;
            this.TShSabti1.Size = new System.Drawing.Size(392, 20);
            this.TShSabti1.TabIndex = 1;
            this.TShSabti1.TypeAll = fensaro.TypeAll.Persian;
            this.TShSabti1.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TShSabti1.WatermarkText = "انتخاب با F1";
            this.TShSabti1.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TShSabti1_KeyDown);

            // labelX60
            this.labelX60.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX60.AutoSize = true;
            this.labelX60.BackColor = System.Drawing.Color.Transparent;
            this.labelX60.Location = new System.Drawing.Point(904, 15);
            this.labelX60.Name = "labelX60";
            this.labelX60.Size = new System.Drawing.Size(102, 15);
            this.labelX60.TabIndex = 434;
            this.labelX60.Text = "شماره پلاک ثبتی ملک";

            // labelX46
            this.labelX46.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX46.AutoSize = true;
            this.labelX46.BackColor = System.Drawing.Color.Transparent;
            this.labelX46.Location = new System.Drawing.Point(98, 58);
            this.labelX46.Name = "labelX46";
            this.labelX46.Size = new System.Drawing.Size(50, 15);
            this.labelX46.TabIndex = 431;
            this.labelX46.Text = "تاریخ اعتبار";

            // MohatPay2
            this.MohatPay2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MohatPay2.BackColor = System.Drawing.Color.LemonChiffon;
            this.MohatPay2.Border.Class = "TextBoxBorder";
            this.MohatPay2.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.MohatPay2.Location = new System.Drawing.Point(7, 57);
            this.MohatPay2.MaxLength = 10;
            this.MohatPay2.Name = "MohatPay2";
            this.MohatPay2.NoeEjbariAll = fensaro.NoeEjbariAll.NotEmpty;
            this.MohatPay2.Size = new System.Drawing.Size(83, 20);
            this.MohatPay2.TabIndex = 9;
            this.MohatPay2.TypeAll = fensaro.TypeAll.Date;
            this.MohatPay2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;

            // labelX51
            this.labelX51.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX51.AutoSize = true;
            this.labelX51.BackColor = System.Drawing.Color.Transparent;
            this.labelX51.Location = new System.Drawing.Point(294, 5);
            this.labelX51.Name = "labelX51";
            this.labelX51.Size = new System.Drawing.Size(33, 15);
            this.labelX51.TabIndex = 429;
            this.labelX51.Text = "شخص";

            // TNameShakhash3
            this.TNameShakhash3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameShakhash3.BackColor = System.Drawing.Color.LemonChiffon;
            this.TNameShakhash3.Border.Class = "TextBoxBorder";
            this.TNameShakhash3.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TNameShakhash3.Location = new System.Drawing.Point(7, 4);
            this.TNameShakhash3.MaxLength = 150;
            this.TNameShakhash3.Name = "TNameShakhash3";
            this.TNameShakhash3.NoeEjbariAll = fensaro.NoeEjbariAll.NotEmpty;
            this.TNameShakhash3.ReadOnly = true;
            this.TNameShakhash3.Size = new System.Drawing.Size(253, 20);
            this.TNameShakhash3.TabIndex = 2;
            this.TNameShakhash3.TypeAll = fensaro.TypeAll.Persian;
            this.TNameShakhash3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNameShakhash3.WatermarkText = "انتخاب با F1";
            this.TNameShakhash3.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TNameShakhash3_KeyDown);

            // TArzeMabar2
            this.TArzeMabar2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TArzeMabar2.BackColor = System.Drawing.Color.LemonChiffon;
            this.TArzeMabar2.Border.Class = "TextBoxBorder";
            this.TArzeMabar2.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TArzeMabar2.Location = new System.Drawing.Point(498, 92);
            this.TArzeMabar2.MaxLength = 9;
            this.TArzeMabar2.Name = "TArzeMabar2";
            this.TArzeMabar2.NoeEjbariAll = fensaro.NoeEjbariAll.NotEmpty;
            this.TArzeMabar2.Size = new System.Drawing.Size(105, 20);
            this.TArzeMabar2.TabIndex = 11;
            this.TArzeMabar2.TypeAll = fensaro.TypeAll.Persian;
            this.TArzeMabar2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TArzeMabar2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TArzeMabar2_KeyPress);

            // labelX52
            this.labelX52.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX52.AutoSize = true;
            this.labelX52.BackColor = System.Drawing.Color.Transparent;
            this.labelX52.Location = new System.Drawing.Point(635, 93);
            this.labelX52.Name = "labelX52";
            this.labelX52.Size = new System.Drawing.Size(48, 15);
            this.labelX52.TabIndex = 426;
            this.labelX52.Text = "عرض معبر";

            // TMasahatK2
            this.TMasahatK2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMasahatK2.BackColor = System.Drawing.Color.LemonChiffon;
            this.TMasahatK2.Border.Class = "TextBoxBorder";
            this.TMasahatK2.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMasahatK2.Location = new System.Drawing.Point(785, 92);
            this.TMasahatK2.MaxLength = 9;
            this.TMasahatK2.Name = "TMasahatK2";
            this.TMasahatK2.NoeEjbariAll = fensaro.NoeEjbariAll.NotEmpty;
            this.TMasahatK2.Size = new System.Drawing.Size(105, 20);
            this.TMasahatK2.TabIndex = 10;
            this.TMasahatK2.TypeAll = fensaro.TypeAll.Persian;
            this.TMasahatK2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMasahatK2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMasahatK2_KeyPress);

            // labelX53
            this.labelX53.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX53.AutoSize = true;
            this.labelX53.BackColor = System.Drawing.Color.Transparent;
            this.labelX53.Location = new System.Drawing.Point(939, 93);
            this.labelX53.Name = "labelX53";
            this.labelX53.Size = new System.Drawing.Size(67, 15);
            this.labelX53.TabIndex = 424;
            this.labelX53.Text = "متراژ کل زیر بنا";

            // TSumAvarez2
            this.TSumAvarez2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSumAvarez2.BackColor = System.Drawing.Color.White;
            this.TSumAvarez2.Border.Class = "TextBoxBorder";
            this.TSumAvarez2.Enabled = false;
            this.TSumAvarez2.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSumAvarez2.Location = new System.Drawing.Point(7, 244);
            this.TSumAvarez2.MaxLength = 15;
            this.TSumAvarez2.Name = "TSumAvarez2";
            this.TSumAvarez2.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TSumAvarez2.Size = new System.Drawing.Size(219, 20);
            this.TSumAvarez2.TabIndex = 423;
            this.TSumAvarez2.TypeAll = fensaro.TypeAll.Decimal;
            this.TSumAvarez2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;

            // labelX54
            this.labelX54.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX54.AutoSize = true;
            this.labelX54.BackColor = System.Drawing.Color.Transparent;
            this.labelX54.Location = new System.Drawing.Point(227, 245);
            this.labelX54.Name = "labelX54";
            this.labelX54.Size = new System.Drawing.Size(130, 15);
            this.labelX54.TabIndex = 422;
            this.labelX54.Text = "جمع مبلغ عوارض صدور پروانه";

            // TDT3
            this.TDT3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDT3.BackColor = System.Drawing.Color.White;
            this.TDT3.Border.Class = "TextBoxBorder";
            this.TDT3.Enabled = false;
            this.TDT3.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDT3.Location = new System.Drawing.Point(477, 293);
            this.TDT3.MaxLength = 5;
            this.TDT3.Name = "TDT3";
            this.TDT3.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TDT3.Size = new System.Drawing.Size(42, 20);
            this.TDT3.TabIndex = 28;
            this.TDT3.TypeAll = fensaro.TypeAll.Persian;
            this.TDT3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDT3.WatermarkText = "درصد";
            this.TDT3.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TDT3_KeyPress);
            this.TDT3.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TDT3_KeyUp);

            // labelX56
            this.labelX56.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX56.AutoSize = true;
            this.labelX56.BackColor = System.Drawing.Color.Transparent;
            this.labelX56.Location = new System.Drawing.Point(271, 296);
            this.labelX56.Name = "labelX56";
            this.labelX56.Size = new System.Drawing.Size(84, 15);
            this.labelX56.TabIndex = 419;
            this.labelX56.Text = "مبلغ پس از تخفیف";

            // TMabkol3
            this.TMabkol3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabkol3.BackColor = System.Drawing.Color.White;
            this.TMabkol3.Border.Class = "TextBoxBorder";
            this.TMabkol3.Enabled = false;
            this.TMabkol3.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabkol3.Location = new System.Drawing.Point(7, 296);
            this.TMabkol3.MaxLength = 15;
            this.TMabkol3.Name = "TMabkol3";
            this.TMabkol3.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TMabkol3.Size = new System.Drawing.Size(219, 20);
            this.TMabkol3.TabIndex = 418;
            this.TMabkol3.TypeAll = fensaro.TypeAll.Decimal;
            this.TMabkol3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;

            // labelX57
            this.labelX57.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX57.AutoSize = true;
            this.labelX57.BackColor = System.Drawing.Color.Transparent;
            this.labelX57.Location = new System.Drawing.Point(523, 292);
            this.labelX57.Name = "labelX57";
            this.labelX57.Size = new System.Drawing.Size(32, 15);
            this.labelX57.TabIndex = 417;
            this.labelX57.Text = "تخفیف";

            // TMT3
            this.TMT3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMT3.BackColor = System.Drawing.Color.White;
            this.TMT3.Border.Class = "TextBoxBorder";
            this.TMT3.Enabled = false;
            this.TMT3.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMT3.Location = new System.Drawing.Point(380, 293);
            this.TMT3.MaxLength = 15;
            this.TMT3.Name = "TMT3";
            this.TMT3.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TMT3.Size = new System.Drawing.Size(98, 20);
            this.TMT3.TabIndex = 29;
            this.TMT3.TypeAll = fensaro.TypeAll.Decimal;
            this.TMT3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMT3.WatermarkText = "مبلغ";
            this.TMT3.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMT3_KeyPress);
            this.TMT3.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMT3_KeyUp);

            // ChSaken3
            this.ChSaken3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken3.AutoSize = true;
            this.ChSaken3.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken3.Location = new System.Drawing.Point(915, 226);
            this.ChSaken3.Name = "ChSaken3";
            this.ChSaken3.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ChSaken3.Size = new System.Drawing.Size(97, 17);
            this.ChSaken3.TabIndex = 415;
            this.ChSaken3.Text = "محاسبه دستی";
            this.ChSaken3.UseVisualStyleBackColor = false;
            this.ChSaken3.MouseUp += new System.Windows.Forms.MouseEventHandler(this.ChSaken3_MouseUp);

            // labelX58
            this.labelX58.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX58.AutoSize = true;
            this.labelX58.BackColor = System.Drawing.Color.Transparent;
            this.labelX58.Location = new System.Drawing.Point(928, 294);
            this.labelX58.Name = "labelX58";
            this.labelX58.Size = new System.Drawing.Size(78, 15);
            this.labelX58.TabIndex = 414;
            this.labelX58.Text = "جمع مبلغ عوارض";

            // TMabAvarez3
            this.TMabAvarez3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabAvarez3.BackColor = System.Drawing.Color.White;
            this.TMabAvarez3.Border.Class = "TextBoxBorder";
            this.TMabAvarez3.Enabled = false;
            this.TMabAvarez3.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TMabAvarez3.Location = new System.Drawing.Point(758, 293);
            this.TMabAvarez3.MaxLength = 15;
            this.TMabAvarez3.Name = "TMabAvarez3";
            this.TMabAvarez3.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TMabAvarez3.Size = new System.Drawing.Size(105, 20);
            this.TMabAvarez3.TabIndex = 413;
            this.TMabAvarez3.TypeAll = fensaro.TypeAll.Decimal;
            this.TMabAvarez3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;

            // TAvarezKarshenasi2
            this.TAvarezKarshenasi2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TAvarezKarshenasi2.BackColor = System.Drawing.Color.White;
            this.TAvarezKarshenasi2.Border.Class = "TextBoxBorder";
            this.TAvarezKarshenasi2.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TAvarezKarshenasi2.Location = new System.Drawing.Point(7, 270);
            this.TAvarezKarshenasi2.MaxLength = 15;
            this.TAvarezKarshenasi2.Name = "TAvarezKarshenasi2";
            this.TAvarezKarshenasi2.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TAvarezKarshenasi2.Size = new System.Drawing.Size(219, 20);
            this.TAvarezKarshenasi2.TabIndex = 27;
            this.TAvarezKarshenasi2.TypeAll = fensaro.TypeAll.Decimal;
            this.TAvarezKarshenasi2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;

            // labelX59
            this.labelX59.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX59.AutoSize = true;
            this.labelX59.BackColor = System.Drawing.Color.Transparent;
            this.labelX59.Location = new System.Drawing.Point(251, 271);
            this.labelX59.Name = "labelX59";
            this.labelX59.Size = new System.Drawing.Size(106, 15);
            this.labelX59.TabIndex = 411;
            this.labelX59.Text = "عوارض حق کارشناسی";

            // labelX67
            this.labelX67.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX67.AutoSize = true;
            this.labelX67.BackColor = System.Drawing.Color.Transparent;
            this.labelX67.Location = new System.Drawing.Point(982, 320);
            this.labelX67.Name = "labelX67";
            this.labelX67.Size = new System.Drawing.Size(24, 15);
            this.labelX67.TabIndex = 400;
            this.labelX67.Text = "شرح";

            // CoZavabet2
            this.CoZavabet2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.CoZavabet2.DisplayMember = "Text";
            this.CoZavabet2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoZavabet2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoZavabet2.FormattingEnabled = true;
            this.CoZavabet2.ItemHeight = 14;
            this.CoZavabet2.Items.AddRange(new object[]
            {
                this.comboItem33,
                this.comboItem34
            });
            this.CoZavabet2.Location = new System.Drawing.Point(7, 83);
            this.CoZavabet2.Name = "CoZavabet2";
            this.CoZavabet2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoZavabet2.Size = new System.Drawing.Size(253, 20);
            this.CoZavabet2.TabIndex = 12;
            this.CoZavabet2.SelectedIndexChanged += new System.EventHandler(this.CoZavabet2_SelectedIndexChanged);
            this.CoZavabet2.KeyDown += new System.Windows.Forms.KeyEventHandler(this.CoZavabet2_KeyDown);

            // comboItem33
            this.comboItem33.Text = "مطابق ضوابط";
            this.comboItem33.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem33.TextLineAlignment = System.Drawing.StringAlignment.Far;

            // comboItem34
            this.comboItem34.Text = "خارج از ضوابط";
            this.comboItem34.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem34.TextLineAlignment = System.Drawing.StringAlignment.Far;

            // labelX50
            this.labelX50.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX50.AutoSize = true;
            this.labelX50.BackColor = System.Drawing.Color.Transparent;
            this.labelX50.Location = new System.Drawing.Point(299, 83);
            this.labelX50.Name = "labelX50";
            this.labelX50.Size = new System.Drawing.Size(28, 15);
            this.labelX50.TabIndex = 391;
            this.labelX50.Text = "ضوابط";

            // Co1_3
            this.Co1_3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Co1_3.DisplayMember = "Text";
            this.Co1_3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.Co1_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.Co1_3.FormattingEnabled = true;
            this.Co1_3.ItemHeight = 14;
            this.Co1_3.Items.AddRange(new object[]
            {
                this.comboItem35,
                this.comboItem36,
                this.comboItem37,
                this.comboItem38,
                this.comboItem39,
                this.comboItem40,
                this.comboItem41,
                this.comboItem26
            });
            this.Co1_3.Location = new System.Drawing.Point(498, 66);
            this.Co1_3.Name = "Co1_3";
            this.Co1_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Co1_3.Size = new System.Drawing.Size(392, 20);
            this.Co1_3.TabIndex = 7;
            this.Co1_3.SelectedIndexChanged += new System.EventHandler(this.Co1_3_SelectedIndexChanged);
            this.Co1_3.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co1_3_KeyDown);

            // comboItem35
            this.comboItem35.Text = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
            this.comboItem35.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem35.TextLineAlignment = System.Drawing.StringAlignment.Far;

            // comboItem36
            this.comboItem36.Text = "مجتمع مسکونی (چند واحدی)";
            this.comboItem36.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem36.TextLineAlignment = System.Drawing.StringAlignment.Far;

            // comboItem37
            this.comboItem37.Text = "تجاری، مجتمع تجاری متمرکز";
            this.comboItem37.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem37.TextLineAlignment = System.Drawing.StringAlignment.Far;

            // comboItem38
            this.comboItem38.Text = "اداری";
            this.comboItem38.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem38.TextLineAlignment = System.Drawing.StringAlignment.Far;

            // comboItem39
            this.comboItem39.Text = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
            this.comboItem39.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem39.TextLineAlignment = System.Drawing.StringAlignment.Far;

            // comboItem40
            this.comboItem40.Text = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
            this.comboItem40.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem40.TextLineAlignment = System.Drawing.StringAlignment.Far;

            // comboItem41
            this.comboItem41.Text = "کاربری صنعتی، صنعتی-تأسیساتی";
            this.comboItem41.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem41.TextLineAlignment = System.Drawing.StringAlignment.Far;

            // comboItem26
            this.comboItem26.Text = "اصطبل، محل نگهداری دام، انبار، سایبان";
            this.comboItem26.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem26.TextLineAlignment = System.Drawing.StringAlignment.Far;

            // TSharh3
            this.TSharh3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh3.BackColor = System.Drawing.Color.White;
            this.TSharh3.Border.Class = "TextBoxBorder";
            this.TSharh3.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TSharh3.Location = new System.Drawing.Point(7, 319);
            this.TSharh3.MaxLength = 150;
            this.TSharh3.Name = "TSharh3";
            this.TSharh3.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TSharh3.Size = new System.Drawing.Size(855, 20);
            this.TSharh3.TabIndex = 30;
            this.TSharh3.TypeAll = fensaro.TypeAll.Persian;
            this.TSharh3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;

            // labelX97
            this.labelX97.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX97.AutoSize = true;
            this.labelX97.BackColor = System.Drawing.Color.Transparent;
            this.labelX97.Location = new System.Drawing.Point(975, 66);
            this.labelX97.Name = "labelX97";
            this.labelX97.Size = new System.Drawing.Size(31, 15);
            this.labelX97.TabIndex = 387;
            this.labelX97.Text = "کاربری";

            // labelX100
            this.labelX100.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX100.AutoSize = true;
            this.labelX100.BackColor = System.Drawing.Color.Transparent;
            this.labelX100.Location = new System.Drawing.Point(265, 58);
            this.labelX100.Name = "labelX100";
            this.labelX100.Size = new System.Drawing.Size(62, 15);
            this.labelX100.TabIndex = 381;
            this.labelX100.Text = "تاریخ محاسبه";

            // TDate3
            this.TDate3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate3.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDate3.Border.Class = "TextBoxBorder";
            this.TDate3.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TDate3.Location = new System.Drawing.Point(161, 56);
            this.TDate3.MaxLength = 10;
            this.TDate3.Name = "TDate3";
            this.TDate3.NoeEjbariAll = fensaro.NoeEjbariAll.NotEmpty;
            this.TDate3.Size = new System.Drawing.Size(99, 20);
            this.TDate3.TabIndex = 8;
            this.TDate3.TypeAll = fensaro.TypeAll.Date;
            this.TDate3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;

            // labelX101
            this.labelX101.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX101.AutoSize = true;
            this.labelX101.BackColor = System.Drawing.Color.Transparent;
            this.labelX101.Location = new System.Drawing.Point(947, 41);
            this.labelX101.Name = "labelX101";
            this.labelX101.Size = new System.Drawing.Size(59, 15);
            this.labelX101.TabIndex = 379;
            this.labelX101.Text = "عوارض پروانه";

            // IdAv
            this.IdAv.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.IdAv.BackColor = System.Drawing.Color.White;
            this.IdAv.Border.Class = "TextBoxBorder";
            this.IdAv.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.IdAv.Location = new System.Drawing.Point(785, 40);
            this.IdAv.MaxLength = 150;
            this.IdAv.Name = "IdAv";
            this.IdAv.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.IdAv.ReadOnly = true;
            this.IdAv.Size = new System.Drawing.Size(105, 20);
            this.IdAv.TabIndex = 3;
            this.IdAv.TypeAll = fensaro.TypeAll.Persian;
            this.IdAv.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.IdAv.WatermarkText = "انتخاب با F1";
            this.IdAv.KeyDown += new System.Windows.Forms.KeyEventHandler(this.IdAv_KeyDown);

            // TId3
            this.TId3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId3.BackColor = System.Drawing.Color.White;
            this.TId3.Border.Class = "TextBoxBorder";
            this.TId3.FocusHighlightColor = System.Drawing.Color.FromArgb(255, 255, 192);
            this.TId3.Location = new System.Drawing.Point(250, 219);
            this.TId3.MaxLength = 9;
            this.TId3.Name = "TId3";
            this.TId3.NoeEjbariAll = fensaro.NoeEjbariAll.None;
            this.TId3.ShortcutsEnabled = false;
            this.TId3.Size = new System.Drawing.Size(30, 20);
            this.TId3.TabIndex = 0;
            this.TId3.TypeAll = fensaro.TypeAll.number;
            this.TId3.Visible = false;
            this.TId3.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId3.TextChanged += new System.EventHandler(this.TId3_TextChanged);

            // buttonX3
            this.buttonX3.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.buttonX3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.buttonX3.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground;
            this.buttonX3.Font = new System.Drawing.Font("Tahoma", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 178);
            this.buttonX3.Image = ((System.Drawing.Image)(resources.GetObject("buttonX3.Image")));
            this.buttonX3.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.buttonX3.Location = new System.Drawing.Point(127, 216);
            this.buttonX3.Name = "buttonX3";
        }
    }
}
