/*
 * Designer setup for two parallel sets of input controls: an unsuffixed or '2'-suffixed set, and
 * the '20'-suffixed set that Save20 reads. It positions each control, marks amount boxes
 * numeric-only, disables computed boxes and both id boxes, and fills the combo lists. It also
 * wires the TextChanged, Leave and Click handlers and adds everything to the form between
 * SuspendLayout and ResumeLayout, with the grid wrapped in BeginInit/EndInit.
 */
namespace Bravara
{
    partial class Frm_AR_MohasebeFardi
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.TAvarez = new fensaro.TextboxX_chekadAll();
            this.TArzeMabar = new fensaro.TextboxX_chekadAll();
            this.TMasahatK = new fensaro.TextboxX_chekadAll();
            this.TSumAvarez = new fensaro.TextboxX_chekadAll();
            this.TAvarezKarshenasi = new fensaro.TextboxX_chekadAll();
            this.TAvarezAtash = new fensaro.TextboxX_chekadAll();
            this.TAvarezFazayeSabz = new fensaro.TextboxX_chekadAll();
            this.CoZavabet = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.MohatPay = new fensaro.TextboxX_chekadAll();
            this.TId2 = new fensaro.TextboxX_chekadAll();
            this.Co1_2 = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.ChSaken2 = new System.Windows.Forms.CheckBox();
            this.TMabkol2 = new fensaro.TextboxX_chekadAll();
            this.TMT2 = new fensaro.TextboxX_chekadAll();
            this.TDT2 = new fensaro.TextboxX_chekadAll();
            this.TMabAvarez2 = new fensaro.TextboxX_chekadAll();
            this.TDate2 = new fensaro.TextboxX_chekadAll();
            this.TSharh2 = new fensaro.TextboxX_chekadAll();
            this.TNameShakhash2 = new fensaro.TextboxX_chekadAll();
            this.TShSabti = new fensaro.TextboxX_chekadAll();
            this.dataGridView5 = new System.Windows.Forms.DataGridView();
            this.TShSabti20 = new fensaro.TextboxX_chekadAll();
            this.TArzeMabar20 = new fensaro.TextboxX_chekadAll();
            this.TMasahatK20 = new fensaro.TextboxX_chekadAll();
            this.TSumAvarez20 = new fensaro.TextboxX_chekadAll();
            this.TAvarezKarshenasi20 = new fensaro.TextboxX_chekadAll();
            this.TAvarezAtash20 = new fensaro.TextboxX_chekadAll();
            this.TAvarezFazayeSabz20 = new fensaro.TextboxX_chekadAll();
            this.CZavabet20 = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.MohatPay20 = new fensaro.TextboxX_chekadAll();
            this.TId20 = new fensaro.TextboxX_chekadAll();
            this.Co1_20 = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.ChSaken20 = new System.Windows.Forms.CheckBox();
            this.TMabkol20 = new fensaro.TextboxX_chekadAll();
            this.TMT20 = new fensaro.TextboxX_chekadAll();
            this.TDT20 = new fensaro.TextboxX_chekadAll();
            this.TMabAvarez20 = new fensaro.TextboxX_chekadAll();
            this.TDate20 = new fensaro.TextboxX_chekadAll();
            this.TSharh20 = new fensaro.TextboxX_chekadAll();
            this.TNameShakhash20 = new fensaro.TextboxX_chekadAll();
            this.comboTakhfif20 = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView5)).BeginInit();
            this.SuspendLayout();
            // 
            // TAvarez
            // 
            this.TAvarez.Location = new System.Drawing.Point(533, 127);
            this.TAvarez.Name = "TAvarez";
            this.TAvarez.NumericOnly = true;
            this.TAvarez.Size = new System.Drawing.Size(156, 21);
            this.TAvarez.TabIndex = 39;
            this.TAvarez.Tag = "راس سررسید";
            // 
            // TArzeMabar
            // 
            this.TArzeMabar.Location = new System.Drawing.Point(533, 91);
            this.TArzeMabar.Name = "TArzeMabar";
            this.TArzeMabar.NumericOnly = true;
            this.TArzeMabar.Size = new System.Drawing.Size(156, 21);
            this.TArzeMabar.TabIndex = 9;
            this.TArzeMabar.Tag = "راس سررسید";
            this.TArzeMabar.TextChanged += new System.EventHandler(this.TArzeMabar_TextChanged);
            // 
            // TMasahatK
            // 
            this.TMasahatK.Location = new System.Drawing.Point(533, 55);
            this.TMasahatK.Name = "TMasahatK";
            this.TMasahatK.NumericOnly = true;
            this.TMasahatK.Size = new System.Drawing.Size(156, 21);
            this.TMasahatK.TabIndex = 9;
            this.TMasahatK.Tag = "راس سررسید";
            this.TMasahatK.TextChanged += new System.EventHandler(this.TMasahatK_TextChanged);
            // 
            // TSumAvarez
            // 
            this.TSumAvarez.Enabled = false;
            this.TSumAvarez.Location = new System.Drawing.Point(533, 228);
            this.TSumAvarez.Name = "TSumAvarez";
            this.TSumAvarez.NumericOnly = true;
            this.TSumAvarez.Size = new System.Drawing.Size(156, 21);
            this.TSumAvarez.TabIndex = 39;
            this.TSumAvarez.Tag = "راس سررسید";
            // 
            // TAvarezKarshenasi
            // 
            this.TAvarezKarshenasi.Location = new System.Drawing.Point(533, 209);
            this.TAvarezKarshenasi.Name = "TAvarezKarshenasi";
            this.TAvarezKarshenasi.NumericOnly = true;
            this.TAvarezKarshenasi.Size = new System.Drawing.Size(156, 21);
            this.TAvarezKarshenasi.TabIndex = 39;
            this.TAvarezKarshenasi.Tag = "راس سررسید";
            this.TAvarezKarshenasi.TextChanged += new System.EventHandler(this.TAvarezKarshenasi_TextChanged);
            // 
            // TAvarezAtash
            // 
            this.TAvarezAtash.Location = new System.Drawing.Point(533, 187);
            this.TAvarezAtash.Name = "TAvarezAtash";
            this.TAvarezAtash.NumericOnly = true;
            this.TAvarezAtash.Size = new System.Drawing.Size(156, 21);
            this.TAvarezAtash.TabIndex = 39;
            this.TAvarezAtash.Tag = "راس سررسید";
            this.TAvarezAtash.TextChanged += new System.EventHandler(this.TAvarezAtash_TextChanged);
            // 
            // TAvarezFazayeSabz
            // 
            this.TAvarezFazayeSabz.Location = new System.Drawing.Point(533, 168);
            this.TAvarezFazayeSabz.Name = "TAvarezFazayeSabz";
            this.TAvarezFazayeSabz.NumericOnly = true;
            this.TAvarezFazayeSabz.Size = new System.Drawing.Size(156, 21);
            this.TAvarezFazayeSabz.TabIndex = 39;
            this.TAvarezFazayeSabz.Tag = "راس سررسید";
            this.TAvarezFazayeSabz.TextChanged += new System.EventHandler(this.TAvarezFazayeSabz_TextChanged);
            // 
            // CoZavabet
            // 
            this.CoZavabet.DisplayMember = "Text";
            this.CoZavabet.Enabled = false;
            this.CoZavabet.FormattingEnabled = true;
            this.CoZavabet.ItemHeight = 14;
            this.CoZavabet.Items.AddRange(new object[] {
            "بشرح مشروح حواله",
            "در سه قسط مساوی",
            "در چهارقسط مساوی",
            "در شش قسط مساوی"});
            this.CoZavabet.Location = new System.Drawing.Point(533, 146);
            this.CoZavabet.Name = "CoZavabet";
            this.CoZavabet.Size = new System.Drawing.Size(156, 20);
            this.CoZavabet.TabIndex = 38;
            // 
            // MohatPay
            // 
            this.MohatPay.DropButtonVisRoz = true;
            this.MohatPay.Location = new System.Drawing.Point(533, 7);
            this.MohatPay.Name = "MohatPay";
            this.MohatPay.NumericOnly = false;
            this.MohatPay.Size = new System.Drawing.Size(156, 21);
            this.MohatPay.TabIndex = 3;
            this.MohatPay.Tag = "مهلت پرداخت";
            this.MohatPay.TextChanged += new System.EventHandler(this.MohatPay_TextChanged);
            // 
            // TId2
            // 
            this.TId2.Enabled = false;
            this.TId2.Location = new System.Drawing.Point(359, 7);
            this.TId2.Name = "TId2";
            this.TId2.NumericOnly = false;
            this.TId2.Size = new System.Drawing.Size(155, 21);
            this.TId2.TabIndex = 2;
            // 
            // Co1_2
            // 
            this.Co1_2.DisplayMember = "Text";
            this.Co1_2.FormattingEnabled = true;
            this.Co1_2.ItemHeight = 14;
            this.Co1_2.Items.AddRange(new object[] {
            "حمام",
            "ساختمان خرید و فروش و تبادل و معاوضه"});
            this.Co1_2.Location = new System.Drawing.Point(79, 273);
            this.Co1_2.Name = "Co1_2";
            this.Co1_2.Size = new System.Drawing.Size(157, 20);
            this.Co1_2.TabIndex = 37;
            this.Co1_2.Text = "حمام";
            this.Co1_2.SelectedIndexChanged += new System.EventHandler(this.Co1_2_SelectedIndexChanged);
            // 
            // ChSaken2
            // 
            this.ChSaken2.AutoSize = true;
            this.ChSaken2.Checked = true;
            this.ChSaken2.CheckState = System.Windows.Forms.CheckState.Checked;
            this.ChSaken2.Location = new System.Drawing.Point(251, 274);
            this.ChSaken2.Name = "ChSaken2";
            this.ChSaken2.Size = new System.Drawing.Size(110, 18);
            this.ChSaken2.TabIndex = 36;
            this.ChSaken2.Text = "استحمامی/غیر استحمامی";
            this.ChSaken2.UseVisualStyleBackColor = true;
            this.ChSaken2.CheckedChanged += new System.EventHandler(this.ChSaken2_CheckedChanged);
            // 
            // TMabkol2
            // 
            this.TMabkol2.Enabled = false;
            this.TMabkol2.Location = new System.Drawing.Point(533, 250);
            this.TMabkol2.Name = "TMabkol2";
            this.TMabkol2.NumericOnly = true;
            this.TMabkol2.Size = new System.Drawing.Size(156, 21);
            this.TMabkol2.TabIndex = 1;
            // 
            // TMT2
            // 
            this.TMT2.Enabled = false;
            this.TMT2.Location = new System.Drawing.Point(533, 29);
            this.TMT2.Name = "TMT2";
            this.TMT2.NumericOnly = true;
            this.TMT2.Size = new System.Drawing.Size(156, 21);
            this.TMT2.TabIndex = 9;
            this.TMT2.Tag = "راس سررسید";
            // 
            // TDT2
            // 
            this.TDT2.Enabled = false;
            this.TDT2.Location = new System.Drawing.Point(533, 70);
            this.TDT2.Name = "TDT2";
            this.TDT2.NumericOnly = true;
            this.TDT2.Size = new System.Drawing.Size(156, 21);
            this.TDT2.TabIndex = 9;
            this.TDT2.Tag = "راس سررسید";
            // 
            // TMabAvarez2
            // 
            this.TMabAvarez2.Location = new System.Drawing.Point(533, 108);
            this.TMabAvarez2.Name = "TMabAvarez2";
            this.TMabAvarez2.NumericOnly = true;
            this.TMabAvarez2.Size = new System.Drawing.Size(156, 21);
            this.TMabAvarez2.TabIndex = 9;
            this.TMabAvarez2.Tag = "راس سررسید";
            this.TMabAvarez2.Leave += new System.EventHandler(this.TMabAvarez2_Leave);
            // 
            // TDate2
            // 
            this.TDate2.DropButtonVisRoz = true;
            this.TDate2.Location = new System.Drawing.Point(111, 7);
            this.TDate2.Name = "TDate2";
            this.TDate2.NumericOnly = false;
            this.TDate2.Size = new System.Drawing.Size(156, 21);
            this.TDate2.TabIndex = 4;
            this.TDate2.Tag = "تاریخ پروانه";
            this.TDate2.TextChanged += new System.EventHandler(this.TDate2_TextChanged);
            // 
            // TSharh2
            // 
            this.TSharh2.Location = new System.Drawing.Point(79, 311);
            this.TSharh2.Multiline = true;
            this.TSharh2.Name = "TSharh2";
            this.TSharh2.NumericOnly = false;
            this.TSharh2.Size = new System.Drawing.Size(609, 55);
            this.TSharh2.TabIndex = 5;
            // 
            // TNameShakhash2
            // 
            this.TNameShakhash2.Location = new System.Drawing.Point(79, 250);
            this.TNameShakhash2.Name = "TNameShakhash2";
            this.TNameShakhash2.NumericOnly = false;
            this.TNameShakhash2.Size = new System.Drawing.Size(470, 21);
            this.TNameShakhash2.TabIndex = 7;
            this.TNameShakhash2.Tag = "بانام";
            // 
            // TShSabti
            // 
            this.TShSabti.DropButtonImg = global::Bravara.Properties.Resources.DropButton;
            this.TShSabti.DropButtonImgSize = new System.Drawing.Size(17, 17);
            this.TShSabti.DropButtonVis = true;
            this.TShSabti.Location = new System.Drawing.Point(108, 48);
            this.TShSabti.Name = "TShSabti";
            this.TShSabti.NumericOnly = false;
            this.TShSabti.Size = new System.Drawing.Size(155, 21);
            this.TShSabti.TabIndex = 3;
            this.TShSabti.Tag = "شماره ثبتی";
            this.TShSabti.TextChanged += new System.EventHandler(this.TShSabti_TextChanged);
            this.TShSabti.Click += new System.EventHandler(this.TShSabti_Click);
            // 
            // dataGridView5
            // 
            this.dataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
            this.dataGridView5.Location = new System.Drawing.Point(79, 372);
            this.dataGridView5.Name = "dataGridView5";
            this.dataGridView5.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.dataGridView5.Size = new System.Drawing.Size(609, 116);
            this.dataGridView5.TabIndex = 40;
            // 
            // TShSabti20
            // 
            this.TShSabti20.DropButtonImg = global::Bravara.Properties.Resources.DropButton;
            this.TShSabti20.DropButtonImgSize = new System.Drawing.Size(17, 17);
            this.TShSabti20.DropButtonVis = true;
            this.TShSabti20.Location = new System.Drawing.Point(92, 131);
            this.TShSabti20.Name = "TShSabti20";
            this.TShSabti20.NumericOnly = false;
            this.TShSabti20.Size = new System.Drawing.Size(197, 21);
            this.TShSabti20.TabIndex = 3;
            this.TShSabti20.Tag = "شماره ثبتی";
            this.TShSabti20.TextChanged += new System.EventHandler(this.TShSabti20_TextChanged);
            this.TShSabti20.Click += new System.EventHandler(this.TShSabti20_Click);
            // 
            // TArzeMabar20
            // 
            this.TArzeMabar20.Location = new System.Drawing.Point(527, 91);
            this.TArzeMabar20.Name = "TArzeMabar20";
            this.TArzeMabar20.NumericOnly = true;
            this.TArzeMabar20.Size = new System.Drawing.Size(199, 21);
            this.TArzeMabar20.TabIndex = 25;
            this.TArzeMabar20.Tag = "راس سررسید";
            this.TArzeMabar20.TextChanged += new System.EventHandler(this.TArzeMabar20_TextChanged);
            // 
            // TMasahatK20
            // 
            this.TMasahatK20.Location = new System.Drawing.Point(527, 53);
            this.TMasahatK20.Name = "TMasahatK20";
            this.TMasahatK20.NumericOnly = true;
            this.TMasahatK20.Size = new System.Drawing.Size(199, 21);
            this.TMasahatK20.TabIndex = 22;
            this.TMasahatK20.Tag = "راس سررسید";
            this.TMasahatK20.TextChanged += new System.EventHandler(this.TMasahatK20_TextChanged);
            // 
            // TSumAvarez20
            // 
            this.TSumAvarez20.Enabled = false;
            this.TSumAvarez20.Location = new System.Drawing.Point(527, 174);
            this.TSumAvarez20.Name = "TSumAvarez20";
            this.TSumAvarez20.NumericOnly = true;
            this.TSumAvarez20.Size = new System.Drawing.Size(199, 21);
            this.TSumAvarez20.TabIndex = 18;
            this.TSumAvarez20.Tag = "راس سررسید";
            // 
            // TAvarezKarshenasi20
            // 
            this.TAvarezKarshenasi20.Location = new System.Drawing.Point(527, 151);
            this.TAvarezKarshenasi20.Name = "TAvarezKarshenasi20";
            this.TAvarezKarshenasi20.NumericOnly = true;
            this.TAvarezKarshenasi20.Size = new System.Drawing.Size(199, 21);
            this.TAvarezKarshenasi20.TabIndex = 15;
            this.TAvarezKarshenasi20.Tag = "راس سررسید";
            this.TAvarezKarshenasi20.TextChanged += new System.EventHandler(this.TAvarezKarshenasi20_TextChanged);
            // 
            // TAvarezAtash20
            // 
            this.TAvarezAtash20.Location = new System.Drawing.Point(527, 129);
            this.TAvarezAtash20.Name = "TAvarezAtash20";
            this.TAvarezAtash20.NumericOnly = true;
            this.TAvarezAtash20.Size = new System.Drawing.Size(199, 21);
            this.TAvarezAtash20.TabIndex = 12;
            this.TAvarezAtash20.Tag = "راس سررسید";
            this.TAvarezAtash20.TextChanged += new System.EventHandler(this.TAvarezAtash20_TextChanged);
            // 
            // TAvarezFazayeSabz20
            // 
            this.TAvarezFazayeSabz20.Location = new System.Drawing.Point(527, 108);
            this.TAvarezFazayeSabz20.Name = "TAvarezFazayeSabz20";
            this.TAvarezFazayeSabz20.NumericOnly = true;
            this.TAvarezFazayeSabz20.Size = new System.Drawing.Size(199, 21);
            this.TAvarezFazayeSabz20.TabIndex = 9;
            this.TAvarezFazayeSabz20.Tag = "راس سررسید";
            this.TAvarezFazayeSabz20.TextChanged += new System.EventHandler(this.TAvarezFazayeSabz20_TextChanged);
            // 
            // CZavabet20
            // 
            this.CZavabet20.DisplayMember = "Text";
            this.CZavabet20.Enabled = false;
            this.CZavabet20.FormattingEnabled = true;
            this.CZavabet20.ItemHeight = 14;
            this.CZavabet20.Items.AddRange(new object[] {
            "در یک قسط",
            "در سه قسط مساوی",
            "در چهارقسط مساوی",
            "در شش قسط مساوی"});
            this.CZavabet20.Location = new System.Drawing.Point(527, 71);
            this.CZavabet20.Name = "CZavabet20";
            this.CZavabet20.Size = new System.Drawing.Size(199, 20);
            this.CZavabet20.TabIndex = 7;
            // 
            // MohatPay20
            // 
            this.MohatPay20.DropButtonVisRoz = true;
            this.MohatPay20.Location = new System.Drawing.Point(527, 7);
            this.MohatPay20.Name = "MohatPay20";
            this.MohatPay20.NumericOnly = false;
            this.MohatPay20.Size = new System.Drawing.Size(199, 21);
            this.MohatPay20.TabIndex = 3;
            this.MohatPay20.Tag = "مهلت پرداخت";
            this.MohatPay20.TextChanged += new System.EventHandler(this.MohatPay20_TextChanged);
            // 
            // TId20
            // 
            this.TId20.Enabled = false;
            this.TId20.Location = new System.Drawing.Point(305, 7);
            this.TId20.Name = "TId20";
            this.TId20.NumericOnly = false;
            this.TId20.Size = new System.Drawing.Size(219, 21);
            this.TId20.TabIndex = 2;
            // 
            // Co1_20
            // 
            this.Co1_20.DisplayMember = "Text";
            this.Co1_20.FormattingEnabled = true;
            this.Co1_20.ItemHeight = 14;
            this.Co1_20.Items.AddRange(new object[] {
            "حمام",
            "ساختمان خرید و فروش و تبادل و معاوضه"});
            this.Co1_20.Location = new System.Drawing.Point(92, 191);
            this.Co1_20.Name = "Co1_20";
            this.Co1_20.Size = new System.Drawing.Size(197, 20);
            this.Co1_20.TabIndex = 8;
            this.Co1_20.Text = "حمام";
            this.Co1_20.SelectedIndexChanged += new System.EventHandler(this.Co1_20_SelectedIndexChanged);
            // 
            // ChSaken20
            // 
            this.ChSaken20.AutoSize = true;
            this.ChSaken20.Checked = true;
            this.ChSaken20.CheckState = System.Windows.Forms.CheckState.Checked;
            this.ChSaken20.Location = new System.Drawing.Point(287, 191);
            this.ChSaken20.Name = "ChSaken20";
            this.ChSaken20.Size = new System.Drawing.Size(110, 18);
            this.ChSaken20.TabIndex = 8;
            this.ChSaken20.Text = "استحمامی/غیر استحمامی";
            this.ChSaken20.UseVisualStyleBackColor = true;
            this.ChSaken20.CheckedChanged += new System.EventHandler(this.ChSaken20_CheckedChanged);
            // 
            // TMabkol20
            // 
            this.TMabkol20.Enabled = false;
            this.TMabkol20.Location = new System.Drawing.Point(527, 196);
            this.TMabkol20.Name = "TMabkol20";
            this.TMabkol20.NumericOnly = true;
            this.TMabkol20.Size = new System.Drawing.Size(199, 21);
            this.TMabkol20.TabIndex = 10;
            this.TMabkol20.Tag = "تاریخ پروانه";
            // 
            // TMT20
            // 
            this.TMT20.Enabled = false;
            this.TMT20.Location = new System.Drawing.Point(527, 35);
            this.TMT20.Name = "TMT20";
            this.TMT20.NumericOnly = true;
            this.TMT20.Size = new System.Drawing.Size(199, 21);
            this.TMT20.TabIndex = 6;
            this.TMT20.Tag = "راس سررسید";
            // 
            // TDT20
            // 
            this.TDT20.Enabled = false;
            this.TDT20.Location = new System.Drawing.Point(527, 71);
            this.TDT20.Name = "TDT20";
            this.TDT20.NumericOnly = true;
            this.TDT20.Size = new System.Drawing.Size(199, 21);
            this.TDT20.TabIndex = 8;
            this.TDT20.Tag = "تاریخ پروانه";
            // 
            // TMabAvarez20
            // 
            this.TMabAvarez20.Location = new System.Drawing.Point(527, 112);
            this.TMabAvarez20.Name = "TMabAvarez20";
            this.TMabAvarez20.NumericOnly = true;
            this.TMabAvarez20.Size = new System.Drawing.Size(199, 21);
            this.TMabAvarez20.TabIndex = 10;
            this.TMabAvarez20.Tag = "راس سررسید";
            this.TMabAvarez20.Leave += new System.EventHandler(this.TMabAvarez20_Leave);
            // 
            // TDate20
            // 
            this.TDate20.DropButtonVisRoz = true;
            this.TDate20.Location = new System.Drawing.Point(117, 7);
            this.TDate20.Name = "TDate20";
            this.TDate20.NumericOnly = false;
            this.TDate20.Size = new System.Drawing.Size(182, 21);
            this.TDate20.TabIndex = 4;
            this.TDate20.Tag = "تاریخ پروانه";
            this.TDate20.TextChanged += new System.EventHandler(this.TDate20_TextChanged);
            // 
            // TSharh20
            // 
            this.TSharh20.Location = new System.Drawing.Point(92, 218);
            this.TSharh20.Multiline = true;
            this.TSharh20.Name = "TSharh20";
            this.TSharh20.NumericOnly = false;
            this.TSharh20.Size = new System.Drawing.Size(634, 55);
            this.TSharh20.TabIndex = 11;
            // 
            // TNameShakhash20
            // 
            this.TNameShakhash20.Location = new System.Drawing.Point(92, 169);
            this.TNameShakhash20.Name = "TNameShakhash20";
            this.TNameShakhash20.NumericOnly = false;
            this.TNameShakhash20.Size = new System.Drawing.Size(197, 21);
            this.TNameShakhash20.TabIndex = 5;
            this.TNameShakhash20.Tag = "بانام";
            // 
            // comboTakhfif20
            // 
            this.comboTakhfif20.DisplayMember = "Text";
            this.comboTakhfif20.Enabled = false;
            this.comboTakhfif20.FormattingEnabled = true;
            this.comboTakhfif20.ItemHeight = 14;
            this.comboTakhfif20.Items.AddRange(new object[] {
            "نداریم",
            "برای ساختمان های ناواجد شرایط",
            "با سکونت تامه",
            "با سهم مشاعی",
            "بنای شیبدار"});
            this.comboTakhfif20.Location = new System.Drawing.Point(313, 89);
            this.comboTakhfif20.Name = "comboTakhfif20";
            this.comboTakhfif20.Size = new System.Drawing.Size(197, 20);
            this.comboTakhfif20.TabIndex = 41;
            this.comboTakhfif20.SelectedIndexChanged += new System.EventHandler(this.comboTakhfif20_SelectedIndexChanged);
            // 
            // Frm_AR_MohasebeFardi
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(96F, 96F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi;
            this.AutoSize = true;
            this.ClientSize = new System.Drawing.Size(748, 555);
            this.Controls.Add(this.comboTakhfif20);
            this.Controls.Add(this.TAvarez);
            this.Controls.Add(this.TArzeMabar);
            this.Controls.Add(this.TMasahatK);
            this.Controls.Add(this.TSumAvarez);
            this.Controls.Add(this.TAvarezKarshenasi);
            this.Controls.Add(this.TAvarezAtash);
            this.Controls.Add(this.TAvarezFazayeSabz);
            this.Controls.Add(this.CoZavabet);
            this.Controls.Add(this.MohatPay);
            this.Controls.Add(this.TId2);
            this.Controls.Add(this.Co1_2);
            this.Controls.Add(this.ChSaken2);
            this.Controls.Add(this.TMabkol2);
            this.Controls.Add(this.TMT2);
            this.Controls.Add(this.TDT2);
            this.Controls.Add(this.TMabAvarez2);
            this.Controls.Add(this.TDate2);
            this.Controls.Add(this.TSharh2);
            this.Controls.Add(this.TNameShakhash2);
            this.Controls.Add(this.TShSabti);
            this.Controls.Add(this.dataGridView5);
            this.Controls.Add(this.TShSabti20);
            this.Controls.Add(this.TArzeMabar20);
            this.Controls.Add(this.TMasahatK20);
            this.Controls.Add(this.TSumAvarez20);
            this.Controls.Add(this.TAvarezKarshenasi20);
            this.Controls.Add(this.TAvarezAtash20);
            this.Controls.Add(this.TAvarezFazayeSabz20);
            this.Controls.Add(this.CZavabet20);
            this.Controls.Add(this.MohatPay20);
            this.Controls.Add(this.TId20);
            this.Controls.Add(this.Co1_20);
            this.Controls.Add(this.ChSaken20);
            this.Controls.Add(this.TMabkol20);
            this.Controls.Add(this.TMT20);
            this.Controls.Add(this.TDT20);
            this.Controls.Add(this.TMabAvarez20);
            this.Controls.Add(this.TDate20);
            this.Controls.Add(this.TSharh20);
            this.Controls.Add(this.TNameShakhash20);
            this.Name = "Frm_AR_MohasebeFardi";
            this.Load += new System.EventHandler(this.Frm_AR_MohasebeFardi_Load);
            this.Click += new System.EventHandler(this.Frm_AR_MohasebeFardi_Click);
            ((System.ComponentModel.ISupportInitialize)(this.dataGridView5)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion

        /// <summary>
        /// No columns are defined here. Save20 reads cells 1 to 3 of each row, so the grid needs at
        /// least four columns when saving.
        /// </summary>
        internal System.Windows.Forms.DataGridView dataGridView5;
        internal fensaro.TextboxX_chekadAll TShSabti20;
        internal fensaro.TextboxX_chekadAll TArzeMabar20;
        internal fensaro.TextboxX_chekadAll TMasahatK20;
        internal fensaro.TextboxX_chekadAll TSumAvarez20;
        internal fensaro.TextboxX_chekadAll TAvarezKarshenasi20;
        internal fensaro.TextboxX_chekadAll TAvarezAtash20;
        internal fensaro.TextboxX_chekadAll TAvarezFazayeSabz20;
        /// <summary>
        /// Disabled in the designer. Save20 stores its SelectedIndex as CoZavabet, so reordering
        /// these four items changes what saved indices mean.
        /// </summary>
        internal DevComponents.DotNetBar.Controls.ComboBoxEx CZavabet20;
        internal fensaro.TextboxX_chekadAll MohatPay20;
        /// <summary>
        /// Starts disabled, which sends Save20 down the update path; enabling it selects the insert
        /// path.
        /// </summary>
        internal fensaro.TextboxX_chekadAll TId20;
        /// <summary>
        /// Holds two items, so a saved Co1_2 value is 0, 1, or -1 when nothing is selected.
        /// </summary>
        internal DevComponents.DotNetBar.Controls.ComboBoxEx Co1_20;
        private System.Windows.Forms.CheckBox ChSaken20;
        internal fensaro.TextboxX_chekadAll TMabkol20;
        internal fensaro.TextboxX_chekadAll TMT20;
        internal fensaro.TextboxX_chekadAll TDT20;
        internal fensaro.TextboxX_chekadAll TMabAvarez20;
        internal fensaro.TextboxX_chekadAll TDate20;
        internal fensaro.TextboxX_chekadAll TSharh20;
        internal fensaro.TextboxX_chekadAll TNameShakhash20;
        /// <summary>
        /// Has no 20 suffix, yet Save20 requires its text to be non-empty and writes its Tag as
        /// Avarez.
        /// </summary>
        internal fensaro.TextboxX_chekadAll TAvarez;
        internal fensaro.TextboxX_chekadAll TArzeMabar;
        internal fensaro.TextboxX_chekadAll TMasahatK;
        internal fensaro.TextboxX_chekadAll TSumAvarez;
        internal fensaro.TextboxX_chekadAll TAvarezKarshenasi;
        internal fensaro.TextboxX_chekadAll TAvarezAtash;
        internal fensaro.TextboxX_chekadAll TAvarezFazayeSabz;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx CoZavabet;
        internal fensaro.TextboxX_chekadAll MohatPay;
        internal fensaro.TextboxX_chekadAll TId2;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx Co1_2;
        private System.Windows.Forms.CheckBox ChSaken2;
        internal fensaro.TextboxX_chekadAll TMabkol2;
        internal fensaro.TextboxX_chekadAll TMT2;
        internal fensaro.TextboxX_chekadAll TDT2;
        internal fensaro.TextboxX_chekadAll TMabAvarez2;
        internal fensaro.TextboxX_chekadAll TDate2;
        internal fensaro.TextboxX_chekadAll TSharh2;
        internal fensaro.TextboxX_chekadAll TNameShakhash2;
        internal fensaro.TextboxX_chekadAll TShSabti;
        /// <summary>
        /// Five items, disabled in the designer. Save20 saves its index as a string in Shart_T, so
        /// item order fixes the meaning of stored values.
        /// </summary>
        internal DevComponents.DotNetBar.Controls.ComboBoxEx comboTakhfif20;
    }
}
