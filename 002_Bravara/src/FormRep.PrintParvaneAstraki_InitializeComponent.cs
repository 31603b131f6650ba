/*
 * Loads one building permit and its related rows into a typed dataset and binds them to a Crystal
 * report. The report is then either sent to the printer or shown in this form's viewer. The seven
 * permit tables are read first. For any Id other than "0", a QR image is then rendered, saved to
 * disk, stored in Table_ImageBarcode under the current user and read back, and a signatory is
 * looked up for each of six roles. Most queries and report parameters draw on static fields of
 * ClsFunction, Classfrm and set_data, and every table is filled before the dataset is bound to the
 * report.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Bravara.Report;
using Miritor;
using set_data = Fensaro.set_data;
using ZXing;
using System.IO;
using Fensaro;
using System.Data.SqlClient;
using CrystalDecisions.Shared;
namespace Bravara
{
    public partial class FormRep : Form
    {
        /// <summary>
        /// Loads permit Id into DataSetParvane and binds it to parvaneh_astraki. It prints when
        /// noeprint is "1" and otherwise shows this form as a dialog. Report parameters come from
        /// Classfrm and ClsFunction fields, which must be set before the call.
        /// </summary>
        public void PrintParvaneAstraki(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1, string ch, string noeprint)
        {
            // The copy is chosen by com1, so the form's own selector stays hidden.
            comboBox1.Visible = false;
            label1.Visible = false;

            // A new report object is built on each call, so the parameters, selection formula and
            // title changes made below apply only to this print or preview and never carry over to
            // the next call.
            Bravara.Report.parvaneh_astraki a = new Bravara.Report.parvaneh_astraki();

            // DataSetParvane supplies every table name used in the Fill calls below. Tables[name]
            // returns null for a name it lacks, and Fill then throws instead of loading rows.
            DataSetParvane ds = new DataSetParvane();
            // SqlDataAdapter.Fill opens a closed connection itself and closes it again afterwards,
            // so these permit queries work whether or not the shared connection is already open.
            SqlDataAdapter da = new SqlDataAdapter();
            // All seven permit tables take their connection from the same flag, so they come from
            // one database. The Fill table names must match DataSetParvane, which the report is
            // bound to.
            if (ClsFunction.ParvaneInInternet)
                da.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.con);
            // code_dy is trimmed here and again in the record selection formula, so the SQL filter
            // and the report filter compare the same value even when the stored field carries
            // padding.
            da.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            // The same code_dy and Id pair keys all seven permit tables, so each table receives
            // only rows that belong to this one permit.
            da.SelectCommand.Parameters.AddWithValue("@id", Id);

            // ds is new, so each typed table starts empty and holds only what this Fill loads; a
            // second Fill on the same table would append rows.
            da.Fill(ds.Tables["H_Table_Parvane"]);

            // The six blocks that follow repeat this query pattern for tables 2 to 7, each with
            // its own adapter; only the source and target table names change between them.
            SqlDataAdapter d1 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                d1.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                d1.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            d1.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            d1.SelectCommand.Parameters.AddWithValue("@id", Id);
            // Each Fill is a separate round trip. Any of them that throws ends the method before
            // the report is bound, because none of these permit queries sits inside a try.
            d1.Fill(ds.Tables["H_Table_Parvane2"]);

            SqlDataAdapter d2 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                d2.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                d2.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            d2.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            d2.SelectCommand.Parameters.AddWithValue("@id", Id);
            d2.Fill(ds.Tables["H_Table_Parvane3"]);

            SqlDataAdapter d3 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                d3.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                d3.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            d3.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            d3.SelectCommand.Parameters.AddWithValue("@id", Id);
            d3.Fill(ds.Tables["H_Table_Parvane4"]);

            SqlDataAdapter d4 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                d4.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                d4.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            d4.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            d4.SelectCommand.Parameters.AddWithValue("@id", Id);
            d4.Fill(ds.Tables["H_Table_Parvane5"]);

            SqlDataAdapter d5 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                d5.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                d5.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            d5.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            d5.SelectCommand.Parameters.AddWithValue("@id", Id);
            d5.Fill(ds.Tables["H_Table_Parvane6"]);

            SqlDataAdapter d6 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                d6.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                d6.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            d6.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            d6.SelectCommand.Parameters.AddWithValue("@id", Id);
            d6.Fill(ds.Tables["H_Table_Parvane7"]);

            // BarcodeWriter renders text into a Bitmap, and the QR_CODE format set on the next
            // line makes it produce a two-dimensional matrix code instead of a linear barcode.
            var writer = new ZXing.BarcodeWriter();
            writer.Format = ZXing.BarcodeFormat.QR_CODE;

            // With Id "0" no QR code or signatory is loaded, and those tables reach the report
            // empty.
            if (Id != "0")
            {
                // The encoded text joins the trimmed code_dy and the Id into a query string, so
                // two permits with different Ids always produce different QR images.
                var b = writer.Write("http://203.0.113.10:810/FormJame/Frm_ReportPS.aspx?Noe=0&code_dy=" + ClsFunction.code_dy.Trim() + "&Id=" + Id + "");

                // A new Bitmap is built from the rendered image before saving, and that Bitmap is
                // what gets written to the Temporary folder.
                Bitmap newBitmap = new Bitmap(b);

                // This save is outside the try, so a missing Temporary folder or a GDI+ failure
                // propagates to the caller.
                newBitmap.Save(System.IO.Path.Combine(Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));
                // kk receives the saved file's bytes, which become the imgbarcod parameter. The
                // path here is built by string concatenation, while the save above uses
                // Path.Combine; both name the same file under the working directory.
                byte[] kk = null;
                try
                {
                    // The file name is fixed, so each call overwrites the previous image, and this
                    // read returns whatever was last written there.
                    kk = File.ReadAllBytes(Directory.GetCurrentDirectory() + "\\Temporary\\a.bmp");
                }
                catch
                {
                    // If the file can't be read back, nothing is previewed or printed.
                    return;
                }
                // Clears this user's earlier image so that the read-back below finds only the
                // barcode for this permit.
                ClsFunction.FunQry(false, "delete from Table_ImageBarcode where IdKarbar='" + ClsFunction.IdKarbar + "'");

                // The command is built in full before the try but runs inside it, so a failure to
                // execute it is caught and shown instead of ending the method.
                SqlCommand indexCmd33 = new SqlCommand();
                // The image is written through set_data.con, but the read-back below uses the
                // connection chosen by ParvaneInInternet. Both must reach the same
                // Table_ImageBarcode, or the QR code is missing from the report.
                indexCmd33.Connection = Fensaro.set_data.con;
                // Together with the delete above, this insert leaves a single image row for
                // IdKarbar when both succeed, and the read-back after the try depends on that.
                indexCmd33.CommandText = " insert into Table_ImageBarcode " +
                                                                    " (IdKarbar ,imgbarcod)" +
                   " values (@IdKarbar ,@imgbarcod)";
                indexCmd33.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
                // AddWithValue infers a binary SQL type from the byte array, so the whole image
                // file is stored in imgbarcod as a single value.
                indexCmd33.Parameters.AddWithValue("@imgbarcod", kk);
                // The signatory queries share this try with the insert, so a failed insert skips
                // all of them. Any error is shown, and the permit then prints with empty
                // signatory tables.
                try
                {
                    // Unlike Fill, ExecuteNonQuery does not open the connection itself.
                    // set_data.con must already be open, or this throws and the catch below shows
                    // the message.
                    indexCmd33.ExecuteNonQuery();



                    // Each of the six role queries fills one dataset table from the same
                    // amzakonadegan source. The roles differ only in the amzakonade text and the
                    // target table name.
                    SqlDataAdapter dd = new SqlDataAdapter();
                    // Picks the signatory for one amzakonade role whose term covers date_roze. If
                    // two terms both cover that day, the one with the later date_ta wins. These
                    // queries match on code_dya, not on the code_dy used for the permit rows, and
                    // they always run on the local connection.
                    dd.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'سوم'" +
                             "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " +

             " ORDER BY date_ta DESC", ClsFunction.con);
                    // date_roze is the day on which a signatory must be in office; all six roles
                    // use the same value.
                    dd.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze);
                    // Example: with date_roze 160, a term running 100 to 200 and another running
                    // 150 to 300 both qualify, and ORDER BY date_ta DESC returns the second. All
                    // five location codes must also match.
                    dd.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
                    dd.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
                    dd.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
                    dd.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
                    dd.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya);
                    // Because of top(1), this table ends up with zero or one row. Zero rows means
                    // no term covers date_roze for that role at this location.
                    dd.Fill(ds.Tables["amzakonadeganDehyar"]);

                    SqlDataAdapter dd2 = new SqlDataAdapter();
                    dd2.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر فنی'" +
                    "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " +
            " ORDER BY date_ta DESC", ClsFunction.con);
                    dd2.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze);
                    dd2.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
                    dd2.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
                    dd2.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
                    dd2.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
                    dd2.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya);
                    // If a role's table name is missing from DataSetParvane, Tables returns null
                    // and Fill throws. The shared catch then skips every role query still to run.
                    dd2.Fill(ds.Tables["amzakonadeganNazer"]);

                    SqlDataAdapter dd3 = new SqlDataAdapter();
                    dd3.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح معماری'" +
                    "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " +
            " ORDER BY date_ta DESC", ClsFunction.con);
                    dd3.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze);
                    dd3.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
                    dd3.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
                    dd3.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
                    dd3.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
                    dd3.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya);
                    // The design-architect role uses the same date window and location codes as
                    // the others, so changing date_roze moves all six signatories together.
                    dd3.Fill(ds.Tables["amzakonadeganMemari"]);

                    SqlDataAdapter dd4 = new SqlDataAdapter();
                    dd4.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح سازه'" +
                    "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " +
            " ORDER BY date_ta DESC", ClsFunction.con);
                    dd4.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze);
                    dd4.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
                    dd4.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
                    dd4.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
                    dd4.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
                    dd4.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya);
                    // Each role writes to its own table, so an empty result for one role leaves
                    // the others unaffected.
                    dd4.Fill(ds.Tables["amzakonadeganTraraheSaze"]);

                    SqlDataAdapter dd5 = new SqlDataAdapter();
                    dd5.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر'" +
                    "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " +
            " ORDER BY date_ta DESC", ClsFunction.con);
                    dd5.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze);
                    dd5.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
                    dd5.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
                    dd5.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
                    dd5.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
                    dd5.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya);
                    // This is a separate role from the technical supervisor loaded earlier into
                    // amzakonadeganNazer; the two are matched on different amzakonade text.
                    dd5.Fill(ds.Tables["amzakonadeganNazer1"]);
                    SqlDataAdapter dd58 = new SqlDataAdapter();
                    dd58.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'دوم'" +
                    "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " +
            " ORDER BY date_ta DESC", ClsFunction.con);
                    dd58.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze);
                    dd58.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
                    dd58.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
                    dd58.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
                    dd58.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
                    dd58.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya);
                    // This is the last role query. Reaching the end of the try means the image
                    // insert and all six signatory lookups finished without an exception.
                    dd58.Fill(ds.Tables["amzakonadeganMali"]);



                }


                catch (Exception ex)
                {
                    // The message box blocks until it is dismissed. Execution then continues to
                    // the barcode read-back, which runs even when the insert failed.
                    MessageBox.Show(ex.Message);
                }

                SqlDataAdapter dd56 = new SqlDataAdapter();
                // Both branches build the same command on ClsFunction.con, so the read-back is
                // local whatever ParvaneInInternet holds.
                if (ClsFunction.ParvaneInInternet)
                    dd56.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
                else
                    dd56.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
                dd56.SelectCommand.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
                // The filter is by user, not by permit. The delete and insert above are what tie
                // the stored image to the current Id.
                dd56.Fill(ds.Tables["Table_ImageBarcode"]);

            }
         

            // Binding happens only after every table is filled, so the report receives the permit
            // rows, the signatories and the barcode image together.
            a.SetDataSource(ds);
            calriro.rep_set.seting(a);
            // Id is placed unquoted into the formula, so it has to be numeric text.
            a.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id + "";


            // Each name passed to SetParameterValue has to match a parameter defined in
            // parvaneh_astraki; the values come from static fields, not from this method's
            // arguments.
            a.SetParameterValue("name_os", Classfrm.OstanName);
            a.SetParameterValue("nameb", Classfrm.BakhshName);
            a.SetParameterValue("namedy", Classfrm.DehyariName);
            a.SetParameterValue("namesh", Classfrm.ShahrestanName);
            a.SetParameterValue("noezamin", ClsFunction.s2);
            a.SetParameterValue("noesagf", ClsFunction.s12);
            a.SetParameterValue("Mehdas", ClsFunction.m2);
            a.SetParameterValue("noeeskelet", ClsFunction.e12);
            a.SetParameterValue("noenoma", ClsFunction.m12);
            a.SetParameterValue("Generji", ClsFunction.g2);
            a.SetParameterValue("nm1", ClsFunction.ss12);
            a.SetParameterValue("nm2", ClsFunction.ss22);
            a.SetParameterValue("noma", ClsFunction.noe2);
            // The values from ClsFunction are read at this moment, so they must already hold this
            // permit's text before the call.
            a.SetParameterValue("aeinname", ClsFunction.ch2);
            // com1 values 0, 1 and 2 label the municipality, owner and archive copy; any other
            // value sets no NoePrint here.
            if (com1 == 0)
                a.SetParameterValue("NoePrint", "نسخه دهیاری");
            // The three NoePrint labels are the same texts, in the same order, as comboBox1's
            // items, so com1 lines up with the hidden selector's index.
            if (com1 == 1)
                a.SetParameterValue("NoePrint", "نسخه مالک");
            if (com1 == 2)
                a.SetParameterValue("NoePrint", "نسخه بایگانی");
          
            // Both sides of & are always evaluated. So Rows[0] needs the permit row, Ersal must
            // not be DBNull, and code_dy needs at least two characters, or this line throws. An
            // unsent permit whose code_dy starts with "04" gets the draft title. The report must
            // contain a text object named Text2.
            if (!Convert.ToBoolean(ds.Tables["H_Table_Parvane"].Rows[0]["Ersal"]) & ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                // Example: with Ersal false, code_dy "0412" gets the draft title, while "0512"
                // keeps the report's own title; with Ersal true, the title never changes.
                CrystalDecisions.CrystalReports.Engine.TextObject tt = a.ReportDefinition.ReportObjects["Text2"] as CrystalDecisions.CrystalReports.Engine.TextObject;
                // The title is replaced on this report instance only. Because a is rebuilt on
                // every call, the next call starts again from the title stored in the report.
                tt.Text = "پروانه ساختمان(پیش نویس)";
            }
              
            // The viewer gets the report even when it is printed directly.
            crystalReportViewer1.ReportSource = a;
         
            // When noeprint is not "1" and the form is already visible, only the viewer's source
            // changes; ShowDialog runs only for a hidden form.
            if (noeprint == "1")
            {

                // A4 paper is set only on the print path; the viewer path keeps the paper size
                // stored in the report.
                a.PrintOptions.PaperSize = PaperSize.PaperA4;
                // Prints one copy, uncollated, pages 1 to 1000.
                a.PrintToPrinter(1, false, 1, 1000);
            }
            else if (!this.Visible)
                ShowDialog();
        }


        /// <summary>
        /// When disposing is true, releases the designer's component container, which holds the
        /// components created with this.components. The base call runs in every case.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            // components is assigned in InitializeComponent, so this null check covers a form that
            // is disposed before its components were created.
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }
        
            #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            this.crystalReportViewer1 = new CrystalDecisions.Windows.Forms.CrystalReportViewer();
            this.OfficeFormAdorner1 = new Janus.Windows.Ribbon.OfficeFormAdorner(this.components);
            this.label1 = new System.Windows.Forms.Label();
            this.comboBox1 = new System.Windows.Forms.ComboBox();
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).BeginInit();
            this.SuspendLayout();
            // 
            // crystalReportViewer1
            // 
            this.crystalReportViewer1.ActiveViewIndex = -1;
            this.crystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
            this.crystalReportViewer1.Cursor = System.Windows.Forms.Cursors.Default;
            this.crystalReportViewer1.DisplayGroupTree = false;
            this.crystalReportViewer1.DisplayStatusBar = false;
            this.crystalReportViewer1.Dock = System.Windows.Forms.DockStyle.Fill;
            this.crystalReportViewer1.Location = new System.Drawing.Point(0, 0);
            this.crystalReportViewer1.Name = "crystalReportViewer1";
            this.crystalReportViewer1.SelectionFormula = "";
            this.crystalReportViewer1.ShowCloseButton = false;
            this.crystalReportViewer1.ShowGotoPageButton = false;
            this.crystalReportViewer1.ShowGroupTreeButton = false;
            this.crystalReportViewer1.ShowRefreshButton = false;
            this.crystalReportViewer1.ShowTextSearchButton = false;
            this.crystalReportViewer1.Size = new System.Drawing.Size(1072, 696);
            this.crystalReportViewer1.TabIndex = 0;
            this.crystalReportViewer1.ViewTimeSelectionFormula = "";
            // 
            // OfficeFormAdorner1
            // 
            this.OfficeFormAdorner1.DocumentName = "                                                                                                  " +
    "                   گزارشات";
            this.OfficeFormAdorner1.Form = this;
            this.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Blue;
            this.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty;
            // 
            // label1
            // 
            this.label1.AutoSize = true;
            this.label1.Location = new System.Drawing.Point(765, 9);
            this.label1.Name = "label1";
            this.label1.Size = new System.Drawing.Size(44, 13);
            this.label1.TabIndex = 1;
            this.label1.Text = "نوع چاپ";
            this.label1.Visible = false;
            // 
            // comboBox1
            // 
            this.comboBox1.FormattingEnabled = true;
            this.comboBox1.Items.AddRange(new object[] {
            "نسخه دهیاری",
            "نسخه مالک",
            "نسخه بایگانی"});
            this.comboBox1.Location = new System.Drawing.Point(638, 6);
            this.comboBox1.Name = "comboBox1";
            this.comboBox1.Size = new System.Drawing.Size(121, 21);
            this.comboBox1.TabIndex = 2;
            this.comboBox1.Visible = false;
            this.comboBox1.SelectedIndexChanged += new System.EventHandler(this.comboBox1_SelectedIndexChanged);
            // 
            // FormRep
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(1072, 696);
            this.Controls.Add(this.comboBox1);
            this.Controls.Add(this.label1);
            this.Controls.Add(this.crystalReportViewer1);
            this.Font = new System.Drawing.Font("Tahoma", 8F);
            this.KeyPreview = true;
            this.MinimizeBox = false;
            this.Name = "FormRep";
            this.RightToLeft = System.Windows.Forms.RightToLeft.Yes;
            this.ShowIcon = false;
            this.ShowInTaskbar = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.WindowState = System.Windows.Forms.FormWindowState.Maximized;
            this.Load += new System.EventHandler(this.FormRep_Load);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.FormRep_KeyDown);
            ((System.ComponentModel.ISupportInitialize)(this.OfficeFormAdorner1)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();

        }

        #endregion
    
    }



}
