/*
 * Sets grid column formats, input limits, combo items, tab panels and event handlers for the
 * form's controls.
 */
namespace Bravara
{
    partial class Frm_AR_MohasebeFardi
    {
        /// <summary>
        /// Grid columns for areas use two decimals (N2), and money columns use none (N0); empty
        /// cells in all of them show 0.
        /// </summary>
        private void InitializeComponentPart3()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_AR_MohasebeFardi));
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle8 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle9 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle10 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle11 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle12 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle13 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle14 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle15 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle16 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle17 = new System.Windows.Forms.DataGridViewCellStyle();
            System.Windows.Forms.DataGridViewCellStyle dataGridViewCellStyle18 = new System.Windows.Forms.DataGridViewCellStyle();
            Janus.Windows.GridEX.GridEXLayout Dg2_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.Column13.Name = "Column13";
            this.Column13.Visible = false;
            this.Column1.Frozen = true;
            this.Column1.HeaderText = "طبقه";
            this.Column1.Name = "Column1";
            this.Column1.ReadOnly = true;
            this.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.Column1.Width = 150;
            dataGridViewCellStyle8.Format = "N2";
            dataGridViewCellStyle8.NullValue = "0";
            this.Column2.DefaultCellStyle = dataGridViewCellStyle8;
            this.Column2.HeaderText = "مساحت";
            this.Column2.Name = "Column2";
            this.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            dataGridViewCellStyle9.Format = "N2";
            dataGridViewCellStyle9.NullValue = "0";
            this.Column3.DefaultCellStyle = dataGridViewCellStyle9;
            this.Column3.HeaderText = "پیش آمدگی به شارع روباز";
            this.Column3.Name = "Column3";
            this.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.True;
            this.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.Column3.Width = 150;
            dataGridViewCellStyle10.Format = "N2";
            dataGridViewCellStyle10.NullValue = "0";
            this.Column4.DefaultCellStyle = dataGridViewCellStyle10;
            this.Column4.HeaderText = "پیش آمدگی به شارع سرپوشیده";
            this.Column4.Name = "Column4";
            this.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.True;
            this.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.Column4.Width = 170;
            dataGridViewCellStyle11.Format = "N2";
            dataGridViewCellStyle11.NullValue = "0";
            this.Column5.DefaultCellStyle = dataGridViewCellStyle11;
            this.Column5.HeaderText = "پیش آمدگی به حیاط روباز";
            this.Column5.Name = "Column5";
            this.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.True;
            this.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.Column5.Width = 150;
            dataGridViewCellStyle12.Format = "N2";
            dataGridViewCellStyle12.NullValue = "0";
            this.Column6.DefaultCellStyle = dataGridViewCellStyle12;
            this.Column6.HeaderText = "پیش آمدگی به حیاط  سرپوشیده";
            this.Column6.Name = "Column6";
            this.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.True;
            this.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.Column6.Width = 180;
            dataGridViewCellStyle13.Format = "N0";
            dataGridViewCellStyle13.NullValue = "0";
            this.Column12.DefaultCellStyle = dataGridViewCellStyle13;
            this.Column12.HeaderText = "جمع عوارض";
            this.Column12.Name = "Column12";
            this.Column12.ReadOnly = true;
            this.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.Column12.Width = 120;
            dataGridViewCellStyle14.Format = "N0";
            dataGridViewCellStyle14.NullValue = "0";
            this.Column8.DefaultCellStyle = dataGridViewCellStyle14;
            this.Column8.HeaderText = "مبلغ عوارض";
            this.Column8.Name = "Column8";
            this.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.Column8.Width = 120;
            dataGridViewCellStyle15.Format = "N0";
            dataGridViewCellStyle15.NullValue = "0";
            this.Column7.DefaultCellStyle = dataGridViewCellStyle15;
            this.Column7.HeaderText = "مبلغ پیش آمدگی به شارع روباز";
            this.Column7.Name = "Column7";
            this.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.Column7.Width = 200;
            dataGridViewCellStyle16.Format = "N0";
            dataGridViewCellStyle16.NullValue = "0";
            this.Column9.DefaultCellStyle = dataGridViewCellStyle16;
            this.Column9.HeaderText = "مبلغ پیش آمدگی به شارع سرپوشیده";
            this.Column9.Name = "Column9";
            this.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.Column9.Width = 220;
            dataGridViewCellStyle17.Format = "N0";
            dataGridViewCellStyle17.NullValue = "0";
            this.Column10.DefaultCellStyle = dataGridViewCellStyle17;
            this.Column10.HeaderText = "مبلغ پیش آمدگی به حیاط روباز";
            this.Column10.Name = "Column10";
            this.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.Column10.Width = 200;
            dataGridViewCellStyle18.Format = "N0";
            dataGridViewCellStyle18.NullValue = "0";
            this.Column11.DefaultCellStyle = dataGridViewCellStyle18;
            this.Column11.HeaderText = "مبلغ پیش آمدگی به حیاط  سرپوشیده";
            this.Column11.Name = "Column11";
            this.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable;
            this.Column11.Width = 220;
            // labelX38
            this.labelX38.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX38.AutoSize = true;
            this.labelX38.BackColor = System.Drawing.Color.Transparent;
            this.labelX38.Location = new System.Drawing.Point(901, 7);
            this.labelX38.Name = "labelX38";
            this.labelX38.Size = new System.Drawing.Size(102, 15);
            this.labelX38.TabIndex = 10000131;
            this.labelX38.Text = "شماره پلاک ثبتی ملک";
            // TShSabti
            this.TShSabti.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TShSabti.BackColor = System.Drawing.Color.LemonChiffon;
            this.TShSabti.Border.Class = "TextBoxBorder";
            this.TShSabti.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TShSabti.Location = new System.Drawing.Point(437, 7);
            this.TShSabti.MaxLength = 150;
            this.TShSabti.Name = "TShSabti";
            this.TShSabti.NoeEjbariAll = fensaro.NoeEjbariAll.Edad;
            this.TShSabti.ReadOnly = true;
            this.TShSabti.Size = new System.Drawing.Size(453, 20);
            this.TShSabti.TabIndex = 1;
            this.TShSabti.TypeAll = fensaro.TypeAll.FarsiAddad;
            this.TShSabti.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TShSabti.WatermarkText = "انتخاب با F1";
            this.TShSabti.KeyDown += new System.Windows.Forms.KeyEventHandler(this.textboxX_fensaroAll1_KeyDown);
            // TArzeMabar
            this.TArzeMabar.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TArzeMabar.BackColor = System.Drawing.Color.LemonChiffon;
            this.TArzeMabar.Border.Class = "TextBoxBorder";
            this.TArzeMabar.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TArzeMabar.Location = new System.Drawing.Point(437, 59);
            this.TArzeMabar.MaxLength = 9;
            this.TArzeMabar.Name = "TArzeMabar";
            this.TArzeMabar.NoeEjbariAll = fensaro.NoeEjbariAll.Edad;
            this.TArzeMabar.Size = new System.Drawing.Size(105, 20);
            this.TArzeMabar.TabIndex = 7;
            this.TArzeMabar.TypeAll = fensaro.TypeAll.FarsiAddad;
            this.TArzeMabar.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TArzeMabar.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TArzeMabar_KeyPress);
            // labelX40
            this.labelX40.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX40.AutoSize = true;
            this.labelX40.BackColor = System.Drawing.Color.Transparent;
            this.labelX40.Location = new System.Drawing.Point(558, 61);
            this.labelX40.Name = "labelX40";
            this.labelX40.Size = new System.Drawing.Size(48, 15);
            this.labelX40.TabIndex = 10000128;
            this.labelX40.Text = "عرض معبر";
            // TMasahatK
            this.TMasahatK.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMasahatK.BackColor = System.Drawing.Color.LemonChiffon;
            this.TMasahatK.Border.Class = "TextBoxBorder";
            this.TMasahatK.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMasahatK.Location = new System.Drawing.Point(786, 59);
            this.TMasahatK.MaxLength = 9;
            this.TMasahatK.Name = "TMasahatK";
            this.TMasahatK.NoeEjbariAll = fensaro.NoeEjbariAll.Edad;
            this.TMasahatK.Size = new System.Drawing.Size(105, 20);
            this.TMasahatK.TabIndex = 6;
            this.TMasahatK.TypeAll = fensaro.TypeAll.FarsiAddad;
            this.TMasahatK.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMasahatK.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMasahatK_KeyPress);
            // labelX39
            this.labelX39.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX39.AutoSize = true;
            this.labelX39.BackColor = System.Drawing.Color.Transparent;
            this.labelX39.Location = new System.Drawing.Point(936, 59);
            this.labelX39.Name = "labelX39";
            this.labelX39.Size = new System.Drawing.Size(67, 15);
            this.labelX39.TabIndex = 10000126;
            this.labelX39.Text = "متراژ کل زیر بنا";
            // TSumAvarez
            this.TSumAvarez.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSumAvarez.BackColor = System.Drawing.Color.White;
            this.TSumAvarez.Border.Class = "TextBoxBorder";
            this.TSumAvarez.Enabled = false;
            this.TSumAvarez.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSumAvarez.Location = new System.Drawing.Point(9, 214);
            this.TSumAvarez.MaxLength = 150;
            this.TSumAvarez.Name = "TSumAvarez";
            this.TSumAvarez.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TSumAvarez.Size = new System.Drawing.Size(239, 20);
            this.TSumAvarez.TabIndex = 0;
            this.TSumAvarez.TypeAll = fensaro.TypeAll.PoolFormat;
            this.TSumAvarez.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX32
            this.labelX32.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX32.AutoSize = true;
            this.labelX32.BackColor = System.Drawing.Color.Transparent;
            this.labelX32.Location = new System.Drawing.Point(248, 218);
            this.labelX32.Name = "labelX32";
            this.labelX32.Size = new System.Drawing.Size(130, 15);
            this.labelX32.TabIndex = 10000124;
            this.labelX32.Text = "جمع مبلغ عوارض صدور پروانه";
            // TAvarezKarshenasi
            this.TAvarezKarshenasi.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TAvarezKarshenasi.BackColor = System.Drawing.Color.White;
            this.TAvarezKarshenasi.Border.Class = "TextBoxBorder";
            this.TAvarezKarshenasi.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TAvarezKarshenasi.Location = new System.Drawing.Point(9, 240);
            this.TAvarezKarshenasi.MaxLength = 150;
            this.TAvarezKarshenasi.Name = "TAvarezKarshenasi";
            this.TAvarezKarshenasi.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TAvarezKarshenasi.Size = new System.Drawing.Size(239, 20);
            this.TAvarezKarshenasi.TabIndex = 26;
            this.TAvarezKarshenasi.TypeAll = fensaro.TypeAll.PoolFormat;
            this.TAvarezKarshenasi.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TAvarezKarshenasi.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TAvarezKarshenasi_KeyUp);
            // labelX27
            this.labelX27.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX27.AutoSize = true;
            this.labelX27.BackColor = System.Drawing.Color.Transparent;
            this.labelX27.Location = new System.Drawing.Point(273, 242);
            this.labelX27.Name = "labelX27";
            this.labelX27.Size = new System.Drawing.Size(106, 15);
            this.labelX27.TabIndex = 10000121;
            this.labelX27.Text = "عوارض حق کارشناسی";
            // TAvarezAtash
            this.TAvarezAtash.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TAvarezAtash.BackColor = System.Drawing.Color.White;
            this.TAvarezAtash.Border.Class = "TextBoxBorder";
            this.TAvarezAtash.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TAvarezAtash.Location = new System.Drawing.Point(387, 240);
            this.TAvarezAtash.MaxLength = 15;
            this.TAvarezAtash.Name = "TAvarezAtash";
            this.TAvarezAtash.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TAvarezAtash.Size = new System.Drawing.Size(114, 20);
            this.TAvarezAtash.TabIndex = 25;
            this.TAvarezAtash.TypeAll = fensaro.TypeAll.PoolFormat;
            this.TAvarezAtash.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TAvarezAtash.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TAvarezAtash_KeyUp);
            // labelX16
            this.labelX16.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX16.AutoSize = true;
            this.labelX16.BackColor = System.Drawing.Color.Transparent;
            this.labelX16.Location = new System.Drawing.Point(511, 242);
            this.labelX16.Name = "labelX16";
            this.labelX16.Size = new System.Drawing.Size(147, 15);
            this.labelX16.TabIndex = 10000119;
            this.labelX16.Text = "عوارض امور ایمنی و آتش نشانی";
            // TAvarezFazayeSabz
            this.TAvarezFazayeSabz.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TAvarezFazayeSabz.BackColor = System.Drawing.Color.White;
            this.TAvarezFazayeSabz.Border.Class = "TextBoxBorder";
            this.TAvarezFazayeSabz.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TAvarezFazayeSabz.Location = new System.Drawing.Point(787, 238);
            this.TAvarezFazayeSabz.MaxLength = 15;
            this.TAvarezFazayeSabz.Name = "TAvarezFazayeSabz";
            this.TAvarezFazayeSabz.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TAvarezFazayeSabz.Size = new System.Drawing.Size(98, 20);
            this.TAvarezFazayeSabz.TabIndex = 24;
            this.TAvarezFazayeSabz.TypeAll = fensaro.TypeAll.PoolFormat;
            this.TAvarezFazayeSabz.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TAvarezFazayeSabz.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TAvarezFazayeSabz_KeyUp);
            // labelX19
            this.labelX19.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX19.AutoSize = true;
            this.labelX19.BackColor = System.Drawing.Color.Transparent;
            this.labelX19.Location = new System.Drawing.Point(888, 239);
            this.labelX19.Name = "labelX19";
            this.labelX19.Size = new System.Drawing.Size(115, 15);
            this.labelX19.TabIndex = 10000115;
            this.labelX19.Text = "عوارض توسعه فضای سبز";
            // CoZavabet
            this.CoZavabet.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.CoZavabet.DisplayMember = "Text";
            this.CoZavabet.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.CoZavabet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.CoZavabet.FormattingEnabled = true;
            this.CoZavabet.ItemHeight = 14;
            this.CoZavabet.Items.AddRange(new object[] {
            this.comboItem24,
            this.comboItem25});
            this.CoZavabet.Location = new System.Drawing.Point(10, 59);
            this.CoZavabet.Name = "CoZavabet";
            this.CoZavabet.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.CoZavabet.Size = new System.Drawing.Size(241, 20);
            this.CoZavabet.TabIndex = 8;
            this.CoZavabet.SelectedIndexChanged += new System.EventHandler(this.CoZavabet_SelectedIndexChanged);
            this.CoZavabet.KeyDown += new System.Windows.Forms.KeyEventHandler(this.CoZavabet_KeyDown);
            // comboItem24
            this.comboItem24.Text = "مطابق ضوابط";
            this.comboItem24.TextAlignment
                = System.Drawing.StringAlignment.Far;
            this.comboItem24.TextLineAlignment
                = System.Drawing.StringAlignment.Far;
            // comboItem25
            this.comboItem25.Text = "خارج از ضوابط";
            this.comboItem25.TextAlignment
                = System.Drawing.StringAlignment.Far;
            this.comboItem25.TextLineAlignment
                = System.Drawing.StringAlignment.Far;
            // labelX34
            this.labelX34.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX34.AutoSize = true;
            this.labelX34.BackColor = System.Drawing.Color.Transparent;
            this.labelX34.Location = new System.Drawing.Point(292, 62);
            this.labelX34.Name = "labelX34";
            this.labelX34.Size = new System.Drawing.Size(28, 15);
            this.labelX34.TabIndex = 10000098;
            this.labelX34.Text = "ضوابط";
            // MohatPay
            this.MohatPay.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.MohatPay.BackColor = System.Drawing.Color.LemonChiffon;
            this.MohatPay.Border.Class = "TextBoxBorder";
            this.MohatPay.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.MohatPay.Location = new System.Drawing.Point(10, 33);
            this.MohatPay.MaxLength = 10;
            this.MohatPay.Name = "MohatPay";
            this.MohatPay.NoeEjbariAll = fensaro.NoeEjbariAll.Edad;
            this.MohatPay.Size = new System.Drawing.Size(90, 20);
            this.MohatPay.TabIndex = 5;
            this.MohatPay.TypeAll = fensaro.TypeAll.ShamsiDate;
            this.MohatPay.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX26
            this.labelX26.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX26.AutoSize = true;
            this.labelX26.BackColor = System.Drawing.Color.Transparent;
            this.labelX26.Location = new System.Drawing.Point(103, 35);
            this.labelX26.Name = "labelX26";
            this.labelX26.Size = new System.Drawing.Size(50, 15);
            this.labelX26.TabIndex = 10000091;
            this.labelX26.Text = "تاریخ اعتبار";
            // TId2
            this.TId2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TId2.BackColor = System.Drawing.Color.White;
            this.TId2.Border.Class = "TextBoxBorder";
            this.TId2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TId2.Location = new System.Drawing.Point(677, 188);
            this.TId2.MaxLength = 9;
            this.TId2.Name = "TId2";
            this.TId2.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TId2.ShortcutsEnabled = false;
            this.TId2.Size = new System.Drawing.Size(30, 20);
            this.TId2.TabIndex = 0;
            this.TId2.TypeAll = fensaro.TypeAll.Numeric;
            this.TId2.Visible = false;
            this.TId2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TId2.TextChanged += new System.EventHandler(this.TId2_TextChanged_1);
            // labelX17
            this.labelX17.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX17.AutoSize = true;
            this.labelX17.BackColor = System.Drawing.Color.Transparent;
            this.labelX17.Location = new System.Drawing.Point(972, 36);
            this.labelX17.Name = "labelX17";
            this.labelX17.Size = new System.Drawing.Size(31, 15);
            this.labelX17.TabIndex = 10000088;
            this.labelX17.Text = "کاربری";
            // Co1_2
            this.Co1_2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.Co1_2.DisplayMember = "Text";
            this.Co1_2.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.Co1_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.Co1_2.FormattingEnabled = true;
            this.Co1_2.ItemHeight = 14;
            this.Co1_2.Items.AddRange(new object[] {
            this.comboItem3,
            this.comboItem4,
            this.comboItem5,
            this.comboItem6,
            this.comboItem7,
            this.comboItem17,
            this.comboItem18,
            this.comboItem19});
            this.Co1_2.Location = new System.Drawing.Point(438, 33);
            this.Co1_2.Name = "Co1_2";
            this.Co1_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Co1_2.Size = new System.Drawing.Size(452, 20);
            this.Co1_2.TabIndex = 3;
            this.Co1_2.KeyDown += new System.Windows.Forms.KeyEventHandler(this.Co2_KeyDown);
            // comboItem3
            this.comboItem3.Text = "مسکونی ، پارکینگ،انبار،مشاعات و غیره";
            this.comboItem3.TextAlignment
                = System.Drawing.StringAlignment.Far;
            this.comboItem3.TextLineAlignment
                = System.Drawing.StringAlignment.Far;
            // comboItem4
            this.comboItem4.Text = "مجتمع مسکونی (چند واحدی)";
            this.comboItem4.TextAlignment
                = System.Drawing.StringAlignment.Far;
            this.comboItem4.TextLineAlignment
                = System.Drawing.StringAlignment.Far;
            // comboItem5
            this.comboItem5.Text = "تجاری، مجتمع تجاری متمرکز";
            this.comboItem5.TextAlignment
                = System.Drawing.StringAlignment.Far;
            this.comboItem5.TextLineAlignment
                = System.Drawing.StringAlignment.Far;
            // comboItem6
            this.comboItem6.Text = "اداری";
            this.comboItem6.TextAlignment
                = System.Drawing.StringAlignment.Far;
            this.comboItem6.TextLineAlignment
                = System.Drawing.StringAlignment.Far;
            // comboItem7
            this.comboItem7.Text = "سایر کاربریها شامل: گردشگری، آموزشی، ورزشی، بهداشتی و درمانی، و غیره";
            this.comboItem7.TextAlignment
                = System.Drawing.StringAlignment.Far;
            this.comboItem7.TextLineAlignment
                = System.Drawing.StringAlignment.Far;
            // comboItem17
            this.comboItem17.Text = "انواع کاربری کشاورزی (دامداری، مرغداری، پرورش ماهی، گلخانه و نظایر آنها)";
            this.comboItem17.TextAlignment
                = System.Drawing.StringAlignment.Far;
            this.comboItem17.TextLineAlignment
                = System.Drawing.StringAlignment.Far;
            // comboItem18
            this.comboItem18.Text = "کاربری صنعتی، صنعتی-تأسیساتی";
            this.comboItem18.TextAlignment
                = System.Drawing.StringAlignment.Far;
            this.comboItem18.TextLineAlignment
                = System.Drawing.StringAlignment.Far;
            // comboItem19
            this.comboItem19.Text = "اصطبل، محل نگهداری دام، انبار، سایبان";
            this.comboItem19.TextAlignment
                = System.Drawing.StringAlignment.Far;
            this.comboItem19.TextLineAlignment
                = System.Drawing.StringAlignment.Far;
            // ChSaken2
            this.ChSaken2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.ChSaken2.AutoSize = true;
            this.ChSaken2.BackColor = System.Drawing.Color.Transparent;
            this.ChSaken2.Location = new System.Drawing.Point(909, 192);
            this.ChSaken2.Name = "ChSaken2";
            this.ChSaken2.Size = new System.Drawing.Size(97, 17);
            this.ChSaken2.TabIndex = 0;
            this.ChSaken2.Text = "محاسبه دستی";
            this.ChSaken2.UseVisualStyleBackColor = false;
            this.ChSaken2.Click += new System.EventHandler(this.ChSaken2_Click);
            this.ChSaken2.KeyUp += new System.Windows.Forms.KeyEventHandler(this.ChSaken2_KeyUp);
            this.ChSaken2.KeyDown += new System.Windows.Forms.KeyEventHandler(this.ChSaken2_KeyDown);
            // TMabkol2
            this.TMabkol2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabkol2.BackColor = System.Drawing.Color.White;
            this.TMabkol2.Border.Class = "TextBoxBorder";
            this.TMabkol2.Enabled = false;
            this.TMabkol2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabkol2.Location = new System.Drawing.Point(9, 266);
            this.TMabkol2.MaxLength = 15;
            this.TMabkol2.Name = "TMabkol2";
            this.TMabkol2.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TMabkol2.Size = new System.Drawing.Size(239, 20);
            this.TMabkol2.TabIndex = 0;
            this.TMabkol2.TypeAll = fensaro.TypeAll.PoolFormat;
            this.TMabkol2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            // labelX9
            this.labelX9.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.Location = new System.Drawing.Point(295, 268);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new System.Drawing.Size(84, 15);
            this.labelX9.TabIndex = 10000087;
            this.labelX9.Text = "مبلغ پس از تخفیف";
            // TMT2
            this.TMT2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMT2.BackColor = System.Drawing.Color.White;
            this.TMT2.Border.Class = "TextBoxBorder";
            this.TMT2.Enabled = false;
            this.TMT2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMT2.Location = new System.Drawing.Point(387, 266);
            this.TMT2.MaxLength = 15;
            this.TMT2.Name = "TMT2";
            this.TMT2.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TMT2.Size = new System.Drawing.Size(106, 20);
            this.TMT2.TabIndex = 29;
            this.TMT2.TypeAll = fensaro.TypeAll.PoolFormat;
            this.TMT2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMT2.WatermarkText = "مبلغ";
            this.TMT2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TMT2_KeyPress);
            this.TMT2.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMT2_KeyUp);
            // TDT2
            this.TDT2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDT2.BackColor = System.Drawing.Color.White;
            this.TDT2.Border.Class = "TextBoxBorder";
            this.TDT2.Enabled = false;
            this.TDT2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDT2.Location = new System.Drawing.Point(492, 266);
            this.TDT2.MaxLength = 5;
            this.TDT2.Name = "TDT2";
            this.TDT2.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TDT2.Size = new System.Drawing.Size(50, 20);
            this.TDT2.TabIndex = 28;
            this.TDT2.TypeAll = fensaro.TypeAll.FarsiAddad;
            this.TDT2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDT2.WatermarkText = "درصد";
            this.TDT2.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.TDT2_KeyPress);
            this.TDT2.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TDT2_KeyUp);
            // labelX13
            this.labelX13.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX13.AutoSize = true;
            this.labelX13.BackColor = System.Drawing.Color.Transparent;
            this.labelX13.Location = new System.Drawing.Point(546, 270);
            this.labelX13.Name = "labelX13";
            this.labelX13.Size = new System.Drawing.Size(32, 15);
            this.labelX13.TabIndex = 10000086;
            this.labelX13.Text = "تخفیف";
            // TMabAvarez2
            this.TMabAvarez2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TMabAvarez2.BackColor = System.Drawing.Color.White;
            this.TMabAvarez2.Border.Class = "TextBoxBorder";
            this.TMabAvarez2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TMabAvarez2.Location = new System.Drawing.Point(789, 266);
            this.TMabAvarez2.MaxLength = 15;
            this.TMabAvarez2.Name = "TMabAvarez2";
            this.TMabAvarez2.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TMabAvarez2.Size = new System.Drawing.Size(96, 20);
            this.TMabAvarez2.TabIndex = 27;
            this.TMabAvarez2.TypeAll = fensaro.TypeAll.PoolFormat;
            this.TMabAvarez2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TMabAvarez2.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TMabAvarez2_KeyUp);
            // labelX14
            this.labelX14.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX14.AutoSize = true;
            this.labelX14.BackColor = System.Drawing.Color.Transparent;
            this.labelX14.Location = new System.Drawing.Point(948, 266);
            this.labelX14.Name = "labelX14";
            this.labelX14.Size = new System.Drawing.Size(55, 15);
            this.labelX14.TabIndex = 10000085;
            this.labelX14.Text = "مبلغ عوارض";
            // TDate2
            this.TDate2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TDate2.BackColor = System.Drawing.Color.LemonChiffon;
            this.TDate2.Border.Class = "TextBoxBorder";
            this.TDate2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TDate2.Location = new System.Drawing.Point(159, 33);
            this.TDate2.MaxLength = 10;
            this.TDate2.Name = "TDate2";
            this.TDate2.NoeEjbariAll = fensaro.NoeEjbariAll.Edad;
            this.TDate2.Size = new System.Drawing.Size(92, 20);
            this.TDate2.TabIndex = 4;
            this.TDate2.TypeAll = fensaro.TypeAll.ShamsiDate;
            this.TDate2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TDate2.KeyUp += new System.Windows.Forms.KeyEventHandler(this.TDate2_KeyUp);
            // labelX15
            this.labelX15.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX15.AutoSize = true;
            this.labelX15.BackColor = System.Drawing.Color.Transparent;
            this.labelX15.Location = new System.Drawing.Point(258, 36);
            this.labelX15.Name = "labelX15";
            this.labelX15.Size = new System.Drawing.Size(62, 15);
            this.labelX15.TabIndex = 10000084;
            this.labelX15.Text = "تاریخ محاسبه";
            // TSharh2
            this.TSharh2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TSharh2.BackColor = System.Drawing.Color.White;
            this.TSharh2.Border.Class = "TextBoxBorder";
            this.TSharh2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TSharh2.Location = new System.Drawing.Point(9, 292);
            this.TSharh2.MaxLength = 200;
            this.TSharh2.Name = "TSharh2";
            this.TSharh2.NoeEjbariAll = fensaro.NoeEjbariAll.Adi;
            this.TSharh2.Size = new System.Drawing.Size(876, 20);
            this.TSharh2.TabIndex = 30;
            this.TSharh2.TypeAll = fensaro.TypeAll.FarsiAddad;
            this.TSharh2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TSharh2.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TSharh2_KeyDown);
            // labelX18
            this.labelX18.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX18.AutoSize = true;
            this.labelX18.BackColor = System.Drawing.Color.Transparent;
            this.labelX18.Location = new System.Drawing.Point(979, 292);
            this.labelX18.Name = "labelX18";
            this.labelX18.Size = new System.Drawing.Size(24, 15);
            this.labelX18.TabIndex = 10000083;
            this.labelX18.Text = "شرح";
            // labelX20
            this.labelX20.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX20.AutoSize = true;
            this.labelX20.BackColor = System.Drawing.Color.Transparent;
            this.labelX20.Location = new System.Drawing.Point(287, 10);
            this.labelX20.Name = "labelX20";
            this.labelX20.Size = new System.Drawing.Size(33, 15);
            this.labelX20.TabIndex = 10000082;
            this.labelX20.Text = "شخص";
            // TNameShakhash2
            this.TNameShakhash2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.TNameShakhash2.BackColor = System.Drawing.Color.LemonChiffon;
            this.TNameShakhash2.Border.Class = "TextBoxBorder";
            this.TNameShakhash2.FocusHighlightColor = System.Drawing.Color.FromArgb(((int)(((byte)(255)))), ((int)(((byte)(255)))), ((int)(((byte)(192)))));
            this.TNameShakhash2.Location = new System.Drawing.Point(10, 7);
            this.TNameShakhash2.MaxLength = 150;
            this.TNameShakhash2.Name = "TNameShakhash2";
            this.TNameShakhash2.NoeEjbariAll = fensaro.NoeEjbariAll.Edad;
            this.TNameShakhash2.ReadOnly = true;
            this.TNameShakhash2.Size = new System.Drawing.Size(241, 20);
            this.TNameShakhash2.TabIndex = 2;
            this.TNameShakhash2.TypeAll = fensaro.TypeAll.FarsiAddad;
            this.TNameShakhash2.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideNonEmpty;
            this.TNameShakhash2.WatermarkText = "انتخاب با F1";
            this.TNameShakhash2.KeyDown += new System.Windows.Forms.KeyEventHandler(this.TNameShakhash2_KeyDown_1);
            // BtnMohasebe2
            this.BtnMohasebe2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton;
            this.BtnMohasebe2.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.BtnMohasebe2.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground;
            this.BtnMohasebe2.Font = new System.Drawing.Font("Tahoma", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.BtnMohasebe2.Image = ((System.Drawing.Image)(resources.GetObject("BtnMohasebe2.Image")));
            this.BtnMohasebe2.ImageFixedSize = new System.Drawing.Size(16, 16);
            this.BtnMohasebe2.Location = new System.Drawing.Point(10, 186);
            this.BtnMohasebe2.Name = "BtnMohasebe2";
            this.BtnMohasebe2.Size = new System.Drawing.Size(110, 24);
            this.BtnMohasebe2.TabIndex = 0;
            this.BtnMohasebe2.Text = "محاسبه";
            this.BtnMohasebe2.Click += new System.EventHandler(this.BtnMohasebe2_Click_1);
            // tabItem4
            this.tabItem4.AttachedControl = this.tabControlPanel4;
            this.tabItem4.Name = "tabItem4";
            this.tabItem4.Text = "مشخصات ";
            // Dg2
            this.Dg2.AlternatingColors = true;
            this.Dg2.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.Dg2.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg2_DesignTimeLayout.LayoutString = resources.GetString("Dg2_DesignTimeLayout.LayoutString");
            this.Dg2.DesignTimeLayout = Dg2_DesignTimeLayout;
            this.Dg2.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg2.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg2.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg2.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg2.GroupByBoxVisible = false;
            this.Dg2.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg2.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far;
            this.Dg2.Location = new System.Drawing.Point(1, 0);
            this.Dg2.Name = "Dg2";
            this.Dg2.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg2.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg2.ScrollBarWidth = 17;
            this.Dg2.Size = new System.Drawing.Size(1018, 247);
            this.Dg2.TabIndex = 176;
            this.Dg2.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.Dg2.MouseUp += new System.Windows.Forms.MouseEventHandler(this.Dg2_MouseUp);
            this.Dg2.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Dg2_KeyUp);
            this.Dg2.Click += new System.EventHandler(this.Dg2_Click);
            // tabItem3
            this.tabItem3.AttachedControl = this.tabControlPanel3;
            this.tabItem3.Name = "tabItem3";
            this.tabItem3.Text = "عوارض صدور پروانه ساختمان ";
            // tabControlPanel5
            this.tabControlPanel5.Controls.Add(this.tabControl4);
            this.tabControlPanel5.Controls.Add(this.Dg3);
            this.tabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel5.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel5.Name = "tabControlPanel5";
            this.tabControlPanel5.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel5.Size = new System.Drawing.Size(1020, 599);
            this.tabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel5.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel5.Style.GradientAngle = 90;
            this.tabControlPanel5.TabIndex = 3;
            this.tabControlPanel5.TabItem = this.tabItem5;
            // tabControl4
            this.tabControl4.BackColor = System.Drawing.Color.Transparent;
            this.tabControl4.CanReorderTabs = true;
            this.tabControl4.Controls.Add(this.tabControlPanel7);
            this.tabControl4.Dock = System.Windows.Forms.DockStyle.Bottom;
            this.tabControl4.Location = new System.Drawing.Point(1, 201);
            this.tabControl4.Name = "tabControl4";
            this.tabControl4.SelectedTabFont = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Bold);
            this.tabControl4.SelectedTabIndex = 0;
            this.tabControl4.Size = new System.Drawing.Size(1018, 397);
            this.tabControl4.TabIndex = 191;
            this.tabControl4.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.MultilineFitContainer;
            this.tabControl4.Tabs.Add(this.tabItem7);
            this.tabControl4.TabsVisible = false;
            this.tabControl4.Text = "مشخصات مکان خصوصی";
            // tabControlPanel7
            this.tabControlPanel7.Controls.Add(this.labelX323);
            this.tabControlPanel7.Controls.Add(this.labelX322);
            this.tabControlPanel7.Controls.Add(this.comboTakhfif3);
            this.tabControlPanel7.Controls.Add(this.labelX194);
            this.tabControlPanel7.Controls.Add(this.dataGridView1);
            this.tabControlPanel7.Controls.Add(this.TMahT);
            this.tabControlPanel7.Controls.Add(this.labelX24);
            this.tabControlPanel7.Controls.Add(this.labelX42);
            this.tabControlPanel7.Controls.Add(this.labelX43);
            this.tabControlPanel7.Controls.Add(this.labelX44);
            this.tabControlPanel7.Controls.Add(this.TMabGT);
            this.tabControlPanel7.Controls.Add(this.TZaribGT);
            this.tabControlPanel7.Controls.Add(this.TDateTTa);
            this.tabControlPanel7.Controls.Add(this.labelX45);
            this.tabControlPanel7.Controls.Add(this.labelX62);
            this.tabControlPanel7.Controls.Add(this.TDateTAs);
            this.tabControlPanel7.Controls.Add(this.TShSabti1);
            this.tabControlPanel7.Controls.Add(this.labelX60);
            this.tabControlPanel7.Controls.Add(this.labelX46);
            this.tabControlPanel7.Controls.Add(this.MohatPay2);
            this.tabControlPanel7.Controls.Add(this.labelX51);
            this.tabControlPanel7.Controls.Add(this.TNameShakhash3);
            this.tabControlPanel7.Controls.Add(this.TArzeMabar2);
            this.tabControlPanel7.Controls.Add(this.labelX52);
            this.tabControlPanel7.Controls.Add(this.TMasahatK2);
            this.tabControlPanel7.Controls.Add(this.labelX53);
            this.tabControlPanel7.Controls.Add(this.TSumAvarez2);
            this.tabControlPanel7.Controls.Add(this.labelX54);
            this.tabControlPanel7.Controls.Add(this.TDT3);
            this.tabControlPanel7.Controls.Add(this.labelX56);
            this.tabControlPanel7.Controls.Add(this.TMabkol3);
            this.tabControlPanel7.Controls.Add(this.labelX57);
            this.tabControlPanel7.Controls.Add(this.TMT3);
            this.tabControlPanel7.Controls.Add(this.ChSaken3);
            this.tabControlPanel7.Controls.Add(this.labelX58);
            this.tabControlPanel7.Controls.Add(this.TMabAvarez3);
            this.tabControlPanel7.Controls.Add(this.TAvarezKarshenasi2);
            this.tabControlPanel7.Controls.Add(this.labelX59);
            this.tabControlPanel7.Controls.Add(this.labelX67);
            this.tabControlPanel7.Controls.Add(this.CoZavabet2);
            this.tabControlPanel7.Controls.Add(this.labelX50);
            this.tabControlPanel7.Controls.Add(this.Co1_3);
            this.tabControlPanel7.Controls.Add(this.TSharh3);
            this.tabControlPanel7.Controls.Add(this.labelX97);
            this.tabControlPanel7.Controls.Add(this.labelX100);
            this.tabControlPanel7.Controls.Add(this.TDate3);
            this.tabControlPanel7.Controls.Add(this.labelX101);
            this.tabControlPanel7.Controls.Add(this.IdAv);
            this.tabControlPanel7.Controls.Add(this.TId3);
            this.tabControlPanel7.Controls.Add(this.buttonX3);
            this.tabControlPanel7.Controls.Add(this.BtnMohasebe3);
            this.tabControlPanel7.Controls.Add(this.labelX41);
            this.tabControlPanel7.Dock = System.Windows.Forms.DockStyle.Fill;
            this.tabControlPanel7.Location = new System.Drawing.Point(0, 26);
            this.tabControlPanel7.Name = "tabControlPanel7";
            this.tabControlPanel7.Padding = new System.Windows.Forms.Padding(1);
            this.tabControlPanel7.Size = new System.Drawing.Size(1018, 371);
            this.tabControlPanel7.Style.BackColor1.Color = System.Drawing.Color.FromArgb(((int)(((byte)(142)))), ((int)(((byte)(179)))), ((int)(((byte)(231)))));
            this.tabControlPanel7.Style.BackColor2.Color = System.Drawing.Color.FromArgb(((int)(((byte)(223)))), ((int)(((byte)(237)))), ((int)(((byte)(254)))));
            this.tabControlPanel7.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine;
            this.tabControlPanel7.Style.BorderColor.Color = System.Drawing.Color.FromArgb(((int)(((byte)(59)))), ((int)(((byte)(97)))), ((int)(((byte)(156)))));
            this.tabControlPanel7.Style.BorderSide = ((DevComponents.DotNetBar.eBorderSide)(((DevComponents.DotNetBar.eBorderSide.Left | DevComponents.DotNetBar.eBorderSide.Right)
                        | DevComponents.DotNetBar.eBorderSide.Bottom)));
            this.tabControlPanel7.Style.GradientAngle = 90;
            this.tabControlPanel7.TabIndex = 1;
            this.tabControlPanel7.TabItem = this.tabItem7;
            // labelX323
            this.labelX323.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX323.AutoSize = true;
            this.labelX323.BackColor = System.Drawing.Color.Transparent;
            this.labelX323.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.labelX323.ForeColor = System.Drawing.Color.Red;
            this.labelX323.Location = new System.Drawing.Point(284, 84);
            this.labelX323.Name = "labelX323";
            this.labelX323.Size = new System.Drawing.Size(10, 19);
            this.labelX323.TabIndex = 10000140;
            this.labelX323.Text = "*";
            // labelX322
            this.labelX322.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.labelX322.AutoSize = true;
            this.labelX322.BackColor = System.Drawing.Color.Transparent;
            this.labelX322.Font = new System.Drawing.Font("Tahoma", 10F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.labelX322.ForeColor = System.Drawing.Color.Red;
            this.labelX322.Location = new System.Drawing.Point(964, 66);
            this.labelX322.Name = "labelX322";
            this.labelX322.Size = new System.Drawing.Size(10, 19);
            this.labelX322.TabIndex = 10000139;
            this.labelX322.Text = "*";
            // comboTakhfif3
            this.comboTakhfif3.Anchor = System.Windows.Forms.AnchorStyles.None;
            this.comboTakhfif3.DisplayMember = "Text";
            this.comboTakhfif3.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.comboTakhfif3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.comboTakhfif3.FormattingEnabled = true;
            this.comboTakhfif3.ItemHeight = 14;
            this.comboTakhfif3.Items.AddRange(new object[] {
            this.comboItem146,
            this.comboItem147,
            this.comboItem148,
            this.comboItem149});
            this.comboTakhfif3.Location = new System.Drawing.Point(567, 292);
            this.comboTakhfif3.Name = "comboTakhfif3";
            this.comboTakhfif3.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
        }
    }
}
