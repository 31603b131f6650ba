using System;
using System.Data;
using System.Windows.Forms;

namespace Bravara.Form_Deh
{

    public class ExportToExcel : System.Windows.Forms.Form
    {
        internal Janus.Windows.GridEX.GridEX Dg;
        private Button button1;
        private System.ComponentModel.IContainer components = null;
        public ExportToExcel()
        {
            this.InitializeComponent();
        }
        private void ExportToExcel_Load(object sender, System.EventArgs e)
        {
        }
        private void button1_Click(object sender, EventArgs e)
        {
            var mabda = "1392/01/01";
            var azTarikh = "1392/12/29";
       
            System.DateTime date1 = System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi("1393/10/01"));
            System.DateTime date2 = System.Convert.ToDateTime(ClsFunction.ShamsiTomiladi("1393/12/28"));
            

            var Tedad =
                (Convert.ToInt32(azTarikh.Substring(5, 2)) - 1 +
                Convert.ToInt32(azTarikh.Substring(0, 4)) * 12) -
                   (Convert.ToInt32(mabda.Substring(5, 2)) - 1 +
                    Convert.ToInt32(mabda.Substring(0, 4)) * 12) - 1;

            
            MessageBox.Show((Tedad+
            ClsFunction.GetMonthPayan(Convert.ToInt32(azTarikh.Substring(5, 2)),
                                             Convert.ToInt32(azTarikh.Substring(8, 2)), azTarikh)
            + ClsFunction.GetMonthShoro(Convert.ToInt32(mabda.Substring(5, 2)),
                                        Convert.ToInt32(mabda.Substring(8, 2)), mabda)).ToString());
        }
        protected override void Dispose(bool disposing)
        {
            if (disposing && (this.components != null))
            {
                this.components.Dispose();
            }
            base.Dispose(disposing);
        }

        private void InitializeComponent()
        {
            Janus.Windows.GridEX.GridEXLayout Dg_DesignTimeLayout = new Janus.Windows.GridEX.GridEXLayout();
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(ExportToExcel));
            this.Dg = new Janus.Windows.GridEX.GridEX();
            this.button1 = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).BeginInit();
            this.SuspendLayout();
            // 
            // Dg
            // 
            this.Dg.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.AllowRemoveColumns = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.AlternatingColors = true;
            this.Dg.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg.DefaultFilterRowComparison = Janus.Windows.GridEX.FilterConditionOperator.Contains;
            Dg_DesignTimeLayout.LayoutString = resources.GetString("Dg_DesignTimeLayout.LayoutString");
            this.Dg.DesignTimeLayout = Dg_DesignTimeLayout;
            this.Dg.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic;
            this.Dg.FilterRowUpdateMode = Janus.Windows.GridEX.FilterRowUpdateMode.WhenValueChanges;
            this.Dg.FlatBorderColor = System.Drawing.SystemColors.InactiveCaptionText;
            this.Dg.Font = new System.Drawing.Font("Tahoma", 8.25F);
            this.Dg.GroupByBoxVisible = false;
            this.Dg.HeaderFormatStyle.LineAlignment = Janus.Windows.GridEX.TextAlignment.Near;
            this.Dg.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center;
            this.Dg.Location = new System.Drawing.Point(14, 9);
            this.Dg.Margin = new System.Windows.Forms.Padding(0);
            this.Dg.Name = "Dg";
            this.Dg.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Dg.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke;
            this.Dg.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True;
            this.Dg.ScrollBarWidth = 17;
            this.Dg.Size = new System.Drawing.Size(961, 477);
            this.Dg.TabIndex = 177;
            this.Dg.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2007;
            // 
            // button1
            // 
            this.button1.Location = new System.Drawing.Point(454, 507);
            this.button1.Name = "button1";
            this.button1.Size = new System.Drawing.Size(108, 23);
            this.button1.TabIndex = 178;
            this.button1.Text = "ارسال به ایکسل";
            this.button1.UseVisualStyleBackColor = true;
            this.button1.Click += new System.EventHandler(this.button1_Click);
            // 
            // ExportToExcel
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(984, 545);
            this.Controls.Add(this.button1);
            this.Controls.Add(this.Dg);
            this.Name = "ExportToExcel";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.Text = "ExportToExcel";
            this.Load += new System.EventHandler(this.ExportToExcel_Load);
            ((System.ComponentModel.ISupportInitialize)(this.Dg)).EndInit();
            this.ResumeLayout(false);
        }
    }
}
