/*
 * Lets the user tick people with a mobile number in a grid and send them one SMS text, charging
 * each accepted send against a stored message balance. Reset reads that balance into Tm and
 * reloads the grid through dgshow, whose filter follows C1: Sarparast='1', Sarparast<>'1', or no
 * filter for the third item. Column 3 of the grid holds the tick, and the select-all box and cell
 * edits keep the ticked count in TId. LoadButton_Click checks the balance, the ticks and the text,
 * works out how many parts the text needs, and sends to each ticked number separately. It then
 * logs and charges every accepted send and calls Reset again. All queries share modPublic.cone,
 * which is opened on demand and never closed here.
 */
using System;
using System.Data;
using System.Windows;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using System.Data.SqlClient;
using Fensaro;

namespace Bravara
{
	/// <summary>
	/// The cell indexes 2 to 6 used in the handlers line up with Mobile, Entekhab, Id, CodeMelli
	/// and CodeKhanevar in dgshow's SELECT order. Reordering either the query or the grid layout
	/// changes which values are sent, logged and ticked.
	/// </summary>
	public class Frm_ER_SMS : System.Windows.Forms.Form
	{
		internal System.Windows.Forms.BindingNavigator BindingNavigator1;
		internal System.Windows.Forms.ToolStripSeparator BindingNavigatorSeparator;
		internal System.Windows.Forms.ToolStripButton LoadButton;
		internal System.Windows.Forms.ToolStripButton NewButton;
		internal System.Windows.Forms.ToolStripButton HelpToolStripButton;
		internal System.Windows.Forms.ToolStripSeparator toolStripSeparator;
		internal Janus.Windows.GridEX.GridEX Dg;
        private System.Windows.Forms.RichTextBox RSms;
        internal DevComponents.DotNetBar.PanelEx PanelEx1;
        private System.Windows.Forms.TextBox TId;
        internal DevComponents.DotNetBar.Controls.CheckBoxX Chgherfaal;
        internal DevComponents.DotNetBar.LabelX LabelX1;
        internal DevComponents.DotNetBar.LabelX labelX2;
        private System.Windows.Forms.TextBox Tm;
        internal DevComponents.DotNetBar.Controls.ComboBoxEx C1;
        internal DevComponents.Editors.ComboItem ComboItem2;
        internal DevComponents.Editors.ComboItem comboItem6;
        internal DevComponents.Editors.ComboItem comboItem7;
        internal DevComponents.DotNetBar.LabelX labelX9;
        /// <summary>
        /// Disposes the designer container that owns BindingNavigator1.
        /// </summary>
        protected override void Dispose( bool disposing )
		{
            if (disposing && (components != null))
            {
                components.Dispose();
            }
			base.Dispose( disposing );
		}

		private void InitializeComponent()
		{
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Frm_ER_SMS));
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            this.BindingNavigator1 = new System.Windows.Forms.BindingNavigator(this.components);
            this.BindingNavigatorSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.LoadButton = new System.Windows.Forms.ToolStripButton();
            this.NewButton = new System.Windows.Forms.ToolStripButton();
            this.HelpToolStripButton = new System.Windows.Forms.ToolStripButton();
            this.toolStripSeparator = new System.Windows.Forms.ToolStripSeparator();
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.RSms = new System.Windows.Forms.RichTextBox();
            this.PanelEx1 = new DevComponents.DotNetBar.PanelEx();
            this.C1 = new DevComponents.DotNetBar.Controls.ComboBoxEx();
            this.ComboItem2 = new DevComponents.Editors.ComboItem();
            this.comboItem6 = new DevComponents.Editors.ComboItem();
            this.comboItem7 = new DevComponents.Editors.ComboItem();
            this.labelX9 = new DevComponents.DotNetBar.LabelX();
            this.labelX2 = new DevComponents.DotNetBar.LabelX();
            this.Tm = new System.Windows.Forms.TextBox();
            this.LabelX1 = new DevComponents.DotNetBar.LabelX();
            this.Chgherfaal = new DevComponents.DotNetBar.Controls.CheckBoxX();
            this.TId = new System.Windows.Forms.TextBox();
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).BeginInit();
            this.BindingNavigator1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
            this.PanelEx1.SuspendLayout();
            this.SuspendLayout();
            // 
            // BindingNavigator1
            // 
            this.BindingNavigator1.AddNewItem = null;
            this.BindingNavigator1.CountItem = null;
            this.BindingNavigator1.DeleteItem = null;
            this.BindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
            this.BindingNavigator1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] {
            this.BindingNavigatorSeparator,
            this.LoadButton,
            this.NewButton,
            this.HelpToolStripButton,
            this.toolStripSeparator});
            this.BindingNavigator1.Location = new System.Drawing.Point(0, 0);
            this.BindingNavigator1.MoveFirstItem = null;
            this.BindingNavigator1.MoveLastItem = null;
            this.BindingNavigator1.MoveNextItem = null;
            this.BindingNavigator1.MovePreviousItem = null;
            this.BindingNavigator1.Name = "BindingNavigator1";
            this.BindingNavigator1.PositionItem = null;
            this.BindingNavigator1.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.BindingNavigator1.Size = new System.Drawing.Size(1020, 25);
            this.BindingNavigator1.TabIndex = 88;
            this.BindingNavigator1.Text = "BindingNavigator1";
            // 
            // BindingNavigatorSeparator
            // 
            this.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator";
            this.BindingNavigatorSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // LoadButton
            // 
            this.LoadButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.LoadButton.Image = ((System.Drawing.Image)(resources.GetObject("LoadButton.Image")));
            this.LoadButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.LoadButton.Name = "LoadButton";
            this.LoadButton.Size = new System.Drawing.Size(23, 22);
            this.LoadButton.Text = "ارسال پیام";
            this.LoadButton.Click += new System.EventHandler(this.LoadButton_Click);
            // 
            // NewButton
            // 
            this.NewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.NewButton.Image = ((System.Drawing.Image)(resources.GetObject("NewButton.Image")));
            this.NewButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.NewButton.Name = "NewButton";
            this.NewButton.Size = new System.Drawing.Size(23, 22);
            this.NewButton.Text = "&جدید - F2";
            this.NewButton.Click += new System.EventHandler(this.NewButton_Click);
            // 
            // HelpToolStripButton
            // 
            this.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
            this.HelpToolStripButton.Image = ((System.Drawing.Image)(resources.GetObject("HelpToolStripButton.Image")));
            this.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta;
            this.HelpToolStripButton.Name = "HelpToolStripButton";
            this.HelpToolStripButton.Size = new System.Drawing.Size(23, 22);
            this.HelpToolStripButton.Text = "راهنما";
            // 
            // toolStripSeparator
            // 
            this.toolStripSeparator.Name = "toolStripSeparator";
            this.toolStripSeparator.Size = new System.Drawing.Size(6, 25);
            // 
            // Dg
            // 
            this.Dg.AlternatingColors = true;
            this.Dg.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)
                        | System.Windows.Forms.AnchorStyles.Right)));
            this.Dg.BackColor = System.Drawing.Color.WhiteSmoke;
            Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
            this.Dg.DesignTimeLayout = Dg_DesignTimeLayout;
            this.Dg.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg.GroupByBoxVisible = false;
            this.Dg.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Far;
            this.Dg.Location = new System.Drawing.Point(420, 28);
            this.Dg.Name = "Dg";
            this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.ScrollBarWidth = 17;
            this.Dg.Size = new System.Drawing.Size(597, 607);
            this.Dg.TabIndex = 175;
            this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            this.Dg.CellEdited += new Janus.Windows.GridEX.ColumnActionEventHandler(this.Dg_CellEdited);
            this.Dg.MouseUp += new System.Windows.Forms.MouseEventHandler(this.Dg_MouseUp);
            // 
            // RSms
            // 
            this.RSms.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom)
                        | System.Windows.Forms.AnchorStyles.Left)));
            this.RSms.Location = new System.Drawing.Point(7, 28);
            this.RSms.MaxLength = 500;
            this.RSms.Name = "RSms";
            this.RSms.Size = new System.Drawing.Size(408, 607);
            this.RSms.TabIndex = 10001;
            this.RSms.Text = "";
            this.RSms.KeyDown += new System.Windows.Forms.KeyEventHandler(this.RSms_KeyDown);
            this.RSms.Enter += new System.EventHandler(this.RSms_Enter);
            this.RSms.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.RSms_KeyPress);
            this.RSms.KeyUp += new System.Windows.Forms.KeyEventHandler(this.RSms_KeyUp);
            // 
            // PanelEx1
            // 
            this.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control;
            this.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007;
            this.PanelEx1.Controls.Add(this.C1);
            this.PanelEx1.Controls.Add(this.labelX9);
            this.PanelEx1.Controls.Add(this.labelX2);
            this.PanelEx1.Controls.Add(this.Tm);
            this.PanelEx1.Controls.Add(this.LabelX1);
            this.PanelEx1.Controls.Add(this.Chgherfaal);
            this.PanelEx1.Controls.Add(this.TId);
            this.PanelEx1.Controls.Add(this.RSms);
            this.PanelEx1.Controls.Add(this.Dg);
            this.PanelEx1.Controls.Add(this.BindingNavigator1);
            this.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.PanelEx1.Location = new System.Drawing.Point(0, 0);
            this.PanelEx1.Name = "PanelEx1";
            this.PanelEx1.Size = new System.Drawing.Size(1020, 650);
            this.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center;
            this.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground;
            this.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2;
            this.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.Etched;
            this.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder;
            this.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText;
            this.PanelEx1.Style.GradientAngle = 90;
            this.PanelEx1.TabIndex = 7;
            // 
            // C1
            // 
            this.C1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.C1.DisplayMember = "Text";
            this.C1.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed;
            this.C1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList;
            this.C1.FormattingEnabled = true;
            this.C1.ItemHeight = 14;
            this.C1.Items.AddRange(new object[] {
            this.ComboItem2,
            this.comboItem6,
            this.comboItem7});
            this.C1.Location = new System.Drawing.Point(722, 1);
            this.C1.Name = "C1";
            this.C1.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.C1.Size = new System.Drawing.Size(167, 20);
            this.C1.TabIndex = 10000006;
            this.C1.SelectedIndexChanged += new System.EventHandler(this.C1_SelectedIndexChanged);
            // 
            // ComboItem2
            // 
            this.ComboItem2.Text = "سرپرست";
            this.ComboItem2.TextAlignment = System.Drawing.StringAlignment.Far;
            this.ComboItem2.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem6
            // 
            this.comboItem6.Text = "سایر افراد";
            this.comboItem6.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem6.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // comboItem7
            // 
            this.comboItem7.Text = "همه";
            this.comboItem7.TextAlignment = System.Drawing.StringAlignment.Far;
            this.comboItem7.TextLineAlignment = System.Drawing.StringAlignment.Far;
            // 
            // labelX9
            // 
            this.labelX9.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.labelX9.AutoSize = true;
            this.labelX9.BackColor = System.Drawing.Color.Transparent;
            this.labelX9.Location = new System.Drawing.Point(900, 3);
            this.labelX9.Name = "labelX9";
            this.labelX9.Size = new System.Drawing.Size(17, 15);
            this.labelX9.TabIndex = 10000007;
            this.labelX9.Text = "نوع";
            // 
            // labelX2
            // 
            this.labelX2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.labelX2.AutoSize = true;
            this.labelX2.BackColor = System.Drawing.Color.Transparent;
            this.labelX2.Location = new System.Drawing.Point(433, 3);
            this.labelX2.Name = "labelX2";
            this.labelX2.Size = new System.Drawing.Size(69, 15);
            this.labelX2.TabIndex = 10000005;
            this.labelX2.Text = "پیام باقی مانده";
            // 
            // Tm
            // 
            this.Tm.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Tm.Enabled = false;
            this.Tm.Location = new System.Drawing.Point(327, 1);
            this.Tm.Name = "Tm";
            this.Tm.Size = new System.Drawing.Size(100, 20);
            this.Tm.TabIndex = 10000004;
            // 
            // LabelX1
            // 
            this.LabelX1.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.LabelX1.AutoSize = true;
            this.LabelX1.BackColor = System.Drawing.Color.Transparent;
            this.LabelX1.Location = new System.Drawing.Point(631, 3);
            this.LabelX1.Name = "LabelX1";
            this.LabelX1.Size = new System.Drawing.Size(80, 15);
            this.LabelX1.TabIndex = 10000003;
            this.LabelX1.Text = "تعداد انتخاب شده";
            // 
            // Chgherfaal
            // 
            this.Chgherfaal.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.Chgherfaal.AutoSize = true;
            this.Chgherfaal.BackColor = System.Drawing.Color.Transparent;
            this.Chgherfaal.Location = new System.Drawing.Point(935, 3);
            this.Chgherfaal.Name = "Chgherfaal";
            this.Chgherfaal.RightToLeft = System.Windows.Forms.RightToLeft.No;
            this.Chgherfaal.Size = new System.Drawing.Size(73, 15);
            this.Chgherfaal.TabIndex = 10000002;
            this.Chgherfaal.Text = "انتخاب همه";
            this.Chgherfaal.CheckedChanged += new System.EventHandler(this.Chgherfaal_CheckedChanged);
            // 
            // TId
            // 
            this.TId.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Right)));
            this.TId.Enabled = false;
            this.TId.Location = new System.Drawing.Point(525, 1);
            this.TId.Name = "TId";
            this.TId.Size = new System.Drawing.Size(100, 20);
            this.TId.TabIndex = 8;
            // 
            // Frm_ER_SMS
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1020, 650);
            this.Controls.Add(this.PanelEx1);
            this.Font = new System.Drawing.Font("Tahoma", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(178)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None;
            this.KeyPreview = true;
            this.Name = "Frm_ER_SMS";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "ارسال پیام";
            this.Shown += new System.EventHandler(this.Form_ER_Adavat_Shown);
            this.FormClosing += new System.Windows.Forms.FormClosingEventHandler(this.Frm_ER_SMS_FormClosing);
            ((System.ComponentModel.ISupportInitialize)(this.BindingNavigator1)).EndInit();
            this.BindingNavigator1.ResumeLayout(false);
            this.BindingNavigator1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            this.PanelEx1.ResumeLayout(false);
            this.PanelEx1.PerformLayout();
            this.ResumeLayout(false);

		}
        /// <summary>
        /// Container handed to designer-created components so that Dispose can release them
        /// together.
        /// </summary>
        System.ComponentModel.IContainer components=null;


        
		public Frm_ER_SMS()
		{
            InitializeComponent();
		}
        /// <summary>
        /// Shown is raised only on the form's first display. Because closing just hides the form,
        /// later showings are refreshed only by the New button or by a send.
        /// </summary>
        private void Form_ER_Adavat_Shown(object sender, EventArgs e)
        {

            Reset();
        }

        /// <summary>
        /// Puts the form back to a clean state and re-reads the remaining message balance.
        /// </summary>
        public void Reset()
        {
            // If the box was ticked, this raises Chgherfaal_CheckedChanged, which unticks every
            // row currently in the grid.
            Chgherfaal.Checked = false;
            // When the index actually changes, C1_SelectedIndexChanged also calls dgshow, so the
            // grid may load twice.
            C1.SelectedIndex = 0;
            dgcount = 0;
            TId.Clear();
            Dg.UpdateData();
            dgshow();
            Tm.Clear();
            // Open throws when the shared connection is already open, so the exception is
            // swallowed and the open connection is reused.
            try { modPublic.cone.Open(); }
            catch{ }
            DataTable dt = new DataTable();
                string sql2 = "select SmsM from  Table_MoshtariyanShow() where Id=@Id  and SoftName=N'اطلاعات دهیاری و دبیرخانه'    ";
                SqlDataAdapter da = new SqlDataAdapter(sql2, modPublic.cone);
                da.SelectCommand.Parameters.AddWithValue("@Id", set_data.getidk() + "");
                da.Fill(dt);
                   // With no matching account row, Tm stays blank and no message is shown.
                   if (dt.Rows.Count < 1) { return; }
                double tm = ClsFunction.Val(dt.Rows[0][0].ToString());
                Tm.Text = tm.ToString();
                
        }
        /// <summary>
        /// Picks where dgshow leaves the current row: 1 moves to the last row, and 0 sets Row to
        /// -3. Only Reset assigns it, with 0.
        /// </summary>
        public int dgcount = 0;
        /// <summary>
        /// Rebinds the grid to a fresh query, so every tick is lost. It also empties the message
        /// text, so changing C1 discards what was typed.
        /// </summary>
        public void dgshow()
        {
        string  whereSarparast="";
        // Index 2 matches neither test, so whereSarparast stays empty and every row with a mobile
        // number is listed.
        if (C1.SelectedIndex==0) { whereSarparast = " and  Sarparast='1'   "; }
        if (C1.SelectedIndex == 1) { whereSarparast = " and  Sarparast<>'1'   "; }
            DataTable tb = new DataTable();
            // Rows with an empty mobile, "0" or NULL are excluded. Entekhab starts as a false bit
            // and serves as the editable tick column.
            tb = ClsFunction.FunQry(false, "select Name,LastName,Mobile,cast('0' as bit) as Entekhab,Id, CodeMelli, CodeKhanevar from Table_ER_Khanevar_Afrad where  Mobile<>'' and  Mobile<>'0' and Mobile is not null and  code_dy='" + ClsFunction.code_dy + "'  "+whereSarparast+" order by Id ");
            // Clearing the source first forces the grid to rebuild from the new table.
            try { Dg.DataSource = null; }
            catch { }
            Dg.DataSource = tb;
            if (dgcount == 1)
            {
                try { Dg.Row = Dg.RowCount - 1; }
                catch { }
            }
            if (dgcount == 0)
            {
                try { Dg.Row = -3; }
                catch { }
            }
           
        
            RSms.Text = "";
        
        }
      
        /// <summary>
        /// Sends the typed text to every ticked row. Each guard that fails returns before anything
        /// is sent.
        /// </summary>
        private void LoadButton_Click(object sender, EventArgs e)
        {
         try {
                
                // The connection may already be open from Reset, so a failed Open is ignored.
                try { modPublic.cone.Open(); }
                catch { }
                DataTable dt = new DataTable();
                string sql2 = "select SmsM from  Table_MoshtariyanShow() where Id=@Id and SoftName=N'اطلاعات دهیاری و دبیرخانه'    ";
                SqlDataAdapter da = new SqlDataAdapter(sql2, modPublic.cone);
                da.SelectCommand.Parameters.AddWithValue("@Id", set_data.getidk() + "");
                da.Fill(dt);
                   // With no account row the method returns silently, sending nothing.
                   if (dt.Rows.Count < 1) { return; }
                double tm = ClsFunction.Val(dt.Rows[0][0].ToString());
                // tm is the remaining message balance. Anything below 1 blocks sending at once.
                if (tm < 1)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "تعداد پیام به اتمام رسیده است", "خطا", "تائید",
                        "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1,
                        MessageBoxOptions.RightAlign);
                    RSms.Focus();
                    return;
                }
                // mm counts ticked rows. It is the recipient count used to price the send.
                int mm = 0;
                if (Dg.RowCount > 0)
                {
                    for (int i = 0; i < Dg.RowCount; i++)
                    {
                        if (Convert.ToBoolean(Dg.GetRow(i).Cells[3].Value))
                        {
                            mm++;
                        }
                    }
                }


                if (mm == 0)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا شخص مورد نظر را انتخاب نمائید", "خطا", "تائید",
                        "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1,
                        MessageBoxOptions.RightAlign);
                    return;
                }
               
                if (RSms.Text.Trim() == "")
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا متن مورد نظر را وارد نمائید", "خطا", "تائید",
                        "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1,
                        MessageBoxOptions.RightAlign);
                    RSms.Focus();
                    return;
                }
                // tk is the number of parts the text is charged as, set from the trimmed length.
                // Up to 70 characters is 1 part, 71 to 134 is 2, 135 to 201 is 3, and so on in
                // steps. For example, a 150-character text gives tk = 3. The " لغو=11" suffix
                // added at send time is not counted.
                int tk = 0;
                if (RSms.Text.Trim().Length <= 70) { tk = 1; }
                if (RSms.Text.Trim().Length > 70 & RSms.Text.Trim().Length <= 134) { tk = 2; }
                if (RSms.Text.Trim().Length > 134 & RSms.Text.Trim().Length <= 201) { tk = 3; }
                if (RSms.Text.Trim().Length > 201 & RSms.Text.Trim().Length <= 268) { tk = 4; }
                if (RSms.Text.Trim().Length > 268 & RSms.Text.Trim().Length <= 335) { tk = 5; }
                if (RSms.Text.Trim().Length > 335 & RSms.Text.Trim().Length <= 402) { tk = 6; }
                if (RSms.Text.Trim().Length > 402 & RSms.Text.Trim().Length <= 469) { tk = 7; }
                if (RSms.Text.Trim().Length > 469 & RSms.Text.Trim().Length <= 536) { tk = 8; }
                if (RSms.Text.Trim().Length > 536 & RSms.Text.Trim().Length <= 603) { tk = 9; }
                if (RSms.Text.Trim().Length > 603  & RSms.Text.Trim().Length <= 603) { tk = 10; }
                // gg stays true only if every ticked recipient is sent, logged and charged without
                // error.
                bool gg = true;
                // The total cost is tk times mm. For example, with tm = 10, tk = 3 and mm = 4, the
                // cost of 12 exceeds 10 and the send is refused.
                if (tm < (tk * mm))
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "تعداد پیام ارسالی از حد مجاز بیشتر است", "خطا", "تائید",
                        "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1,
                        MessageBoxOptions.RightAlign);
                    RSms.Focus();
                    return;
                }
                // The confirmation shows that same total, tk * mm.
                DialogResult ds = FarsiMessageBox.MsgBox.ShowMessage(0, "آیا می خواهید ارسال پیام به تعداد " +
                    (tk * mm).ToString() + "  انجام شود؟", "پیغام", "تایید", "انصراف","انصراف", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                if (ds != DialogResult.Yes) { return; }
                if (Dg.RowCount > 0)
                {
                    for (int i = 0; i < Dg.RowCount; i++)
                    {
                        // Each recipient gets its own service call and its own try block, so one
                        // failure marks gg false but the loop carries on with the remaining rows.
                        if (Convert.ToBoolean(Dg.GetRow(i).Cells[3].Value))
                        {
                          try
                          {
                            Bravara.mesapak.api.ISmsService ss = new Bravara.mesapak.api.ISmsService();
                            // The recipient is the trimmed Mobile cell. Credentials and sender
                            // come from set_data.
                            string[] recId = ss.SendMessage(set_data.TelSms, set_data.RamzSms, set_data.NameSms, new string[] { Dg.GetRow(i).Cells[2].Value.ToString().Trim() }, RSms.Text.Trim() + " لغو=11", 1);
                            // A first returned id shorter than 4 characters counts as a failed
                            // send, so that row is neither logged nor charged.
                            if (recId[0].Length < 4) { gg = false; }
                            else
                            {
                                // Logs one row per accepted recipient, with its person and
                                // household codes, the text, the day's date and the part count.
                                string sqlIns = " insert into Table_ER_Khanevar_AfradSms(IdA, CodeMelli, CodeKhanevar, code_dy, Sms,DateS, TedadSms)" +
                             "values(@IdA,@CodeMelli,@CodeKhanevar,@code_dy,@Sms,@DateS,@TedadSms )  ";
                                SqlCommand di = new SqlCommand(sqlIns, modPublic.cone);
                                di.Parameters.AddWithValue("@IdA", Dg.GetRow(i).Cells[4].Value.ToString().Trim());
                                di.Parameters.AddWithValue("@CodeMelli", Dg.GetRow(i).Cells[5].Value.ToString().Trim());
                                di.Parameters.AddWithValue("@CodeKhanevar", Dg.GetRow(i).Cells[6].Value.ToString().Trim());
                                di.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy + "");
                                di.Parameters.AddWithValue("@Sms", ClsFunction.toPersianSQL(RSms.Text.Trim()) + "");
                                di.Parameters.AddWithValue("@DateS", set_data.date_roze + "");
                                di.Parameters.AddWithValue("@TedadSms", tk.ToString());
                                di.ExecuteNonQuery();
                                // Charges tk parts against the account for each accepted
                                // recipient. This is the counter that Reset and this method later
                                // read back through Table_MoshtariyanShow().
                                string sql = "update Table_Moshtariyan set Sms=Sms+" + tk + "    where Id=@Id   and SoftName=N'اطلاعات دهیاری و دبیرخانه'    ";
                                SqlCommand dp = new SqlCommand(sql, modPublic.cone);
                                dp.Parameters.AddWithValue("@Id", set_data.getidk() + "");
                                dp.ExecuteNonQuery();

                            }
                          }
                          catch { gg = false; }
                        }
                    }
                }
                if (gg) { FarsiMessageBox.MsgBox.ShowMessage(0, "ارسال پیام انجام شد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign); }
                else { FarsiMessageBox.MsgBox.ShowMessage(0, "ارسال پیام به طور کامل انجام نشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign); }
                // Reloads the grid and balance, so the ticks and the text are cleared after either
                // outcome.
                Reset();
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "ارسال پیام به طور کامل انجام نشد", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
            }
        }

        private void NewButton_Click(object sender, EventArgs e)
        {
            Reset();
        }

        /// <summary>
        /// Cancelling the close and hiding instead keeps this instance alive for reuse.
        /// </summary>
        private void Frm_ER_SMS_FormClosing(object sender, FormClosingEventArgs e)
        {
            e.Cancel = true;
            this.Hide();
        }

        /// <summary>
        /// Moves the current row through every row, setting the tick cell one at a time. TId then
        /// shows the full row count, or blank when unticking.
        /// </summary>
        private void Chgherfaal_CheckedChanged(object sender, EventArgs e)
        {
            try
            {
                if (Chgherfaal.Checked)
                {
                    for (int i = 0; i < Dg.RowCount; i++)
                    {
                        Dg.Row = i;
                        Dg.SetValue(3, true);
                    }
                    TId.Text = Dg.RowCount.ToString();
                }
                else
                {
                    for (int i = 0; i < Dg.RowCount; i++)
                    {
                        Dg.Row = i;
                        Dg.SetValue(3, false);
                    }
                    TId.Text = "";
                }
            }
            catch { }
        }

        /// <summary>
        /// Recounts ticked rows after any cell edit. TId is left blank when the count is 0.
        /// </summary>
        private void Dg_CellEdited(object sender, Janus.Windows.GridEX.ColumnActionEventArgs e)
        {
            try
            {
                TId.Clear();
                int r = 0;
                if (Dg.RowCount > 0)
                {
                    for (int i = 0; i < Dg.RowCount; i++)
                    {
                        if (Convert.ToBoolean(Dg.GetRow(i).Cells[3].Value))
                        {
                            r++;
                        }
                    }
                }
                if (r > 0)
                    TId.Text = r.ToString();
            }
            catch { }
        }

        /// <summary>
        /// After a click in the tick column, Row is set to -3, the same value dgshow uses when
        /// dgcount is 0.
        /// </summary>
        private void Dg_MouseUp(object sender, MouseEventArgs e)
        {
            try
            {
                if (Dg.CurrentColumn.Index == 3)
                    Dg.Row = -3;
            }
            catch { }
        }

        private void C1_SelectedIndexChanged(object sender, EventArgs e)
        {
            dgshow();
        }
        /// <summary>
        /// Returns true when the typed character is not in the list of Persian letters and marks,
        /// and false when it is.
        /// </summary>
        private bool OnlyPersian(KeyPressEventArgs e)
        {
            string chr = "اآبپتثجچحخدذرزژسشصضطظعغفقکگلمنوهیةؤإأءۀًٌٍَُِ";

            if (chr.IndexOf(e.KeyChar) < 0)
            {
                return true;
            }
            return false;
        }
        private void RSms_KeyPress(object sender, KeyPressEventArgs e)
        {
        }

        /// <summary>
        /// The same switch runs on Enter, KeyDown and KeyUp, so the Persian (fa-IR) layout is
        /// forced back even if the user changes it while typing.
        /// </summary>
        private void RSms_Enter(object sender, EventArgs e)
        {
            System.Globalization.CultureInfo ci = new System.Globalization.CultureInfo("fa-IR");
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(ci);
        }

        private void RSms_KeyDown(object sender, KeyEventArgs e)
        {
            System.Globalization.CultureInfo ci = new System.Globalization.CultureInfo("fa-IR");
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(ci);

        }

        private void RSms_KeyUp(object sender, KeyEventArgs e)
        {
            System.Globalization.CultureInfo ci = new System.Globalization.CultureInfo("fa-IR");
            InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(ci);
        }

 
	}
}
