/*
 * Builds a permit report for one permit Id in the current code_dy and shows it in a modal Crystal
 * Reports viewer. It loads seven H_Table_Parvane tables into a DataSetParvane, saves a QR code
 * image to Table_ImageBarcode for the current user, and adds the dated signatory rows only when
 * the permit's Ersal flag is set or code_dy does not start with "04". The filled data set then
 * feeds the report. A record filter, text parameters and a copy label are set on the report before
 * ShowDialog. Permits that are unsent and have a "04" prefix get a replacement title in the Text2
 * object instead.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Data.OleDb;
using System.Data.SqlTypes;
namespace Bravara
{
    public partial class FormRep : Form
    {

        /// <summary>
        /// Id is the permit key shared by all seven table queries, the QR link and the record
        /// filter; com1 picks the copy label printed on the report.
        /// </summary>
        public void parvanehTagiror(string Id, string s, string m, string e1, string s1, string m1,
            string g, string n1, string n2, string n3,int com1,string ch,string noeprint)
        {
            this.comboBox1.Visible = false;
            this.label1.Visible = false;
            // Report object that receives the data set, the parameters and the optional title
            // change before it is given to the viewer.
            Bravara.Report.parvanehTagiror re1 = new Bravara.Report.parvanehTagiror();
            DataSetParvane ds1 = new DataSetParvane();
            SqlDataAdapter da = new SqlDataAdapter();
            SqlDataAdapter da2 = new SqlDataAdapter();
            SqlDataAdapter da7 = new SqlDataAdapter();
            SqlDataAdapter da5 = new SqlDataAdapter();
            SqlDataAdapter da6 = new SqlDataAdapter();
            SqlDataAdapter da8 = new SqlDataAdapter();
            SqlDataAdapter da9=new SqlDataAdapter();
            // These adapters are created inline below, just before each one fills its own
            // H_Table_Parvane table.
            SqlDataAdapter dae, dad, dat, daf, daim;
            // ParvaneInInternet chooses which connection the permit tables use. The signatory
            // lookups always use ClsFunction.con, and the barcode insert always uses
            // Fensaro.set_data.con; in internet mode the barcode select uses that connection too.
            if (ClsFunction.ParvaneInInternet)
                da.SelectCommand = new SqlCommand(@"select * from H_Table_Parvane where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da.SelectCommand = new SqlCommand(@"select * from H_Table_Parvane where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            // code_dy is trimmed the same way here, in the QR link and in the record selection
            // formula, so all three match the same permit rows.
            da.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da.SelectCommand.Parameters.AddWithValue("@Id", Id);
            // Each Fill writes into the data set table with the same name, so the table names must
            // match the DataSetParvane schema for the report fields to bind.
            da.Fill(ds1.Tables["H_Table_Parvane"]);

            dae = new SqlDataAdapter();
            if(ClsFunction.ParvaneInInternet)
                  dae.SelectCommand = new SqlCommand(@"select * from H_Table_Parvane2 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
           else
                dae.SelectCommand = new SqlCommand(@"select * from H_Table_Parvane2 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            dae.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dae.SelectCommand.Parameters.AddWithValue("@Id", Id);
            dae.Fill(ds1.Tables["H_Table_Parvane2"]);


            dad = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                dad.SelectCommand = new SqlCommand(@"select * from H_Table_Parvane3 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                dad.SelectCommand = new SqlCommand(@"select * from H_Table_Parvane3 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            dad.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dad.SelectCommand.Parameters.AddWithValue("@Id", Id);
            dad.Fill(ds1.Tables["H_Table_Parvane3"]);

            // This adapter is reused later for a signatory lookup; replacing its SelectCommand
            // then does not change the rows already filled into H_Table_Parvane4.
            if (ClsFunction.ParvaneInInternet)
                da8.SelectCommand = new SqlCommand(@"select * from H_Table_Parvane4 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da8.SelectCommand = new SqlCommand(@"select * from H_Table_Parvane4 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            da8.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da8.SelectCommand.Parameters.AddWithValue("@Id", Id);
            da8.Fill(ds1.Tables["H_Table_Parvane4"]);
            
            dat = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                dat.SelectCommand = new SqlCommand(@"select * from H_Table_Parvane5 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                dat.SelectCommand = new SqlCommand(@"select * from H_Table_Parvane5 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            dat.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dat.SelectCommand.Parameters.AddWithValue("@Id", Id);
            dat.Fill(ds1.Tables["H_Table_Parvane5"]);

            daf = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                daf.SelectCommand = new SqlCommand(@"select * from H_Table_Parvane6 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                daf.SelectCommand = new SqlCommand(@"select * from H_Table_Parvane6 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            daf.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            daf.SelectCommand.Parameters.AddWithValue("@Id", Id);
            daf.Fill(ds1.Tables["H_Table_Parvane6"]);

            daim = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                 daim.SelectCommand = new SqlCommand(@"select * from H_Table_Parvane7 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                daim.SelectCommand = new SqlCommand(@"select * from H_Table_Parvane7 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            daim.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            daim.SelectCommand.Parameters.AddWithValue("@Id", Id);
            daim.Fill(ds1.Tables["H_Table_Parvane7"]);

            //QRCode

            var barcodeWriter = new ZXing.BarcodeWriter { Format = ZXing.BarcodeFormat.QR_CODE }; ;
            // The QR content is a web address that ends with the trimmed code_dy and the Id, so
            // each permit gets its own link.
            var barcodeBitmap = barcodeWriter.Write("http://203.0.113.10:810/FormJame/Frm_ReportPS.aspx?Noe=4&code_dy=" +
                ClsFunction.code_dy.Trim() + "&Id=" + Id);
            // A copy of the writer's bitmap is saved, and the copy is what is written to disk.
            var barcodeBitmap2 = new Bitmap(barcodeBitmap);
            // The image goes to Temporary\a.bmp under the working directory and replaces the file
            // from any earlier call.
            barcodeBitmap2.Save(System.IO.Path.Combine(System.IO.Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));
            byte[] image;

            try
            {
                // Reads back the same file that was just saved. If the read fails, the method
                // returns before any database change and the report is never shown.
                image = System.IO.File.ReadAllBytes(System.IO.Directory.GetCurrentDirectory() + @"\Temporary\a.bmp");
            }
            catch
            {
                return;
            }
            // Removes this user's earlier barcode rows, so the later select by IdKarbar does not
            // pick up old images.
            ClsFunction.FunQry(false, "delete from Table_ImageBarcode where IdKarbar='" +
                ClsFunction.IdKarbar + @"'");

            // The insert is prepared here but runs only inside the branch below. When that branch
            // is skipped, this call writes no barcode row after the delete.
            SqlCommand Sql_Com1 = new SqlCommand();
            Sql_Com1.Connection = Fensaro.set_data.con;
            Sql_Com1.CommandText = @" insert into Table_ImageBarcode  (IdKarbar ,imgbarcod)values (@IdKarbar ,@imgbarcod)   ";
            Sql_Com1.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            Sql_Com1.Parameters.AddWithValue("@imgbarcod", image);
            try
            {
                // The non-short-circuit | evaluates both sides, so Rows[0] of H_Table_Parvane4 is
                // read every time. For example, Ersal false with code_dy "0412" skips the branch,
                // while Ersal false with code_dy "0312" enters it. An empty table or a code_dy
                // shorter than two characters throws, and the catch below skips the branch.
                if (Convert.ToBoolean(ds1.Tables["H_Table_Parvane4"].Rows[0]["Ersal"]) | ClsFunction.code_dy.Substring(0, 2) != "04")//ارسال
                {
                    Sql_Com1.ExecuteNonQuery();

                    // Each signatory query picks one row from amzakonadegan. The row must match
                    // the role text and the area codes, and its date_as to date_ta range must
                    // cover date_roze; ORDER BY date_ta DESC with top(1) keeps the entry that ends
                    // latest.
                    da2.SelectCommand = new SqlCommand(@"select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze" +
                        @" and  amzakonade=N'" + "سوم" + @"'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
                        @" and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    // The shared date and area parameters used by the query text are bound through
                    // AddAmzakonadeganParameters.
                    AddAmzakonadeganParameters(da2.SelectCommand);
                    // Each role fills its own data set table, which the report reads separately.
                    da2.Fill(ds1.Tables["amzakonadeganDehyar"]);
                    da7.SelectCommand = new SqlCommand(@"select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze" +
                      @" and  amzakonade=N'" + "ناظر فنی" + @"'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
                      @" and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da7.SelectCommand);
                    da7.Fill(ds1.Tables["amzakonadeganNazer"]);
                    da5.SelectCommand = new SqlCommand(@"select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze" +
@" and  amzakonade=N'" + "طراح معماری" + @"'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
@" and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da5.SelectCommand);
                    da5.Fill(ds1.Tables["amzakonadeganMemari"]);
                    da6.SelectCommand = new SqlCommand(@"select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze" +
@" and  amzakonade=N'" + "طراح سازه" + @"'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
@" and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da6.SelectCommand);
                    da6.Fill(ds1.Tables["amzakonadeganTraraheSaze"]);

                    // da8 now serves a different role and fills amzakonadeganNazer1.
                    da8.SelectCommand = new SqlCommand(@"select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze" +
@" and  amzakonade=N'" + "ناظر" + @"'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
@" and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da8.SelectCommand);
                    da8.Fill(ds1.Tables["amzakonadeganNazer1"]);

                    da9.SelectCommand = new SqlCommand(@"select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze" +
@" and  amzakonade=N'" + "دوم" + @"'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
@" and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da9.SelectCommand);
                    // An exception in any of these lookups skips the remaining ones through the
                    // empty catch, and the tables already filled keep their rows.
                    da9.Fill(ds1.Tables["amzakonadeganMali"]);




                }
            }
            catch { }
            SqlDataAdapter dash = new SqlDataAdapter();
            // The barcode select uses the same connection as the insert in internet mode, and
            // ClsFunction.con otherwise.
            if (ClsFunction.ParvaneInInternet)
                dash.SelectCommand = new SqlCommand(
                                                 "select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", Fensaro.set_data.con);
            else
                dash.SelectCommand = new SqlCommand(
                "select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
            dash.SelectCommand.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            // Rows for this IdKarbar become the Table_ImageBarcode data that the report binds.
            dash.Fill(ds1.Tables["Table_ImageBarcode"]);

            // The data source is attached before the formula, the parameters and the text change
            // are applied to the report.
            re1.SetDataSource(ds1);

            calriro.rep_set.seting(re1);

            // Restricts the report to the same code_dy and Id used in the queries. Id is inserted
            // unquoted, as a numeric comparison.
            re1.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" +
                ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id;

            // These values come from static fields of Classfrm and ClsFunction, which must already
            // hold the selected permit's names and descriptions.
            re1.SetParameterValue("name_os", Classfrm.OstanName);
            re1.SetParameterValue("nameb", Classfrm.BakhshName );
            re1.SetParameterValue("namedy", Classfrm.DehyariName);
            re1.SetParameterValue("namesh", Classfrm.ShahrestanName);
            re1.SetParameterValue("noezamin", ClsFunction.s2);
            re1.SetParameterValue("noesagf", ClsFunction.s12);
            re1.SetParameterValue("Mehdas", ClsFunction.m2);
            re1.SetParameterValue("noeeskelet", ClsFunction.e12);
            re1.SetParameterValue("noenoma", ClsFunction.m12);
            re1.SetParameterValue("Generji", ClsFunction.g2);
            re1.SetParameterValue("nm1", ClsFunction.ss12);
            re1.SetParameterValue("nm2", ClsFunction.ss22);
            re1.SetParameterValue("noma", ClsFunction.noe2);
            re1.SetParameterValue("aeinname", ClsFunction.ch2);
            // 0, 1 and 2 each pick a copy label. Any other com1 value leaves NoePrint unset by
            // this method.
            if (com1 == 0)
                re1.SetParameterValue("NoePrint", "نسخه دهیاری");
            if (com1 == 1)
                re1.SetParameterValue("NoePrint", "نسخه مالک");
            if (com1 == 2)
                re1.SetParameterValue("NoePrint", "نسخه بایگانی");
            // This is the exact complement of the branch condition above: for example, Ersal false
            // with code_dy "0412" makes it true. Here Rows[0] is read outside any try, so an empty
            // H_Table_Parvane4 throws out of the method.
            if (!Convert.ToBoolean(ds1.Tables["H_Table_Parvane4"].Rows[0]["Ersal"]) & ClsFunction.code_dy.Substring(0, 2) == "04")//ارسال
            {
                // Text2 is looked up by name in the report definition, and its text is replaced
                // with the draft title.
                CrystalDecisions.CrystalReports.Engine.TextObject text1 =
                 re1.ReportDefinition.ReportObjects["Text2"] as CrystalDecisions.CrystalReports.Engine.TextObject;
                text1.Text = "گواهی اصلاحات و تغییرات پروانه ساختمان(پیش نویس)";
            }

            crystalReportViewer1.ReportSource = re1;
            // The viewer is shown modally, so the call returns only after the form is closed.
            this.ShowDialog();


        }
    }
}
