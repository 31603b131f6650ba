/*
 * Fills a DataSetParvane for one record, keyed by ClsFunction.code_dy and Id, binds it to a
 * parvanehorTamdidTwo Crystal report and shows it modally in this form's viewer. First, seven
 * H_Table_Parvane tables are read from either the internet or the local connection. Then a QR code
 * of a report link is drawn to a temporary bitmap, read back as bytes and stored in
 * Table_ImageBarcode under the current user. The barcode row and six amzakonadegan signer rows are
 * written or read only when the Ersal flag of H_Table_Parvane5 is true or code_dy does not start
 * with "04"; otherwise the Text2 title is replaced with a draft text. Report parameters come from
 * static fields of Classfrm and ClsFunction, and com1 picks the copy label.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using System.Data.SqlClient;
using Miritor;
using Microsoft.Office.Interop.Word;
using ZXing;
using BarcodeLib;
using ZXing.QrCode.Internal;
namespace Bravara
{
    public partial class FormRep : Form
    {
        /// <summary>
        /// Blocks until the dialog closes. The result depends on the data. If the bitmap can't be
        /// read back, the method returns without showing anything. If H_Table_Parvane5 has no row
        /// for this record, the Rows[0] read in the guarded block is swallowed, but the same read
        /// in the unguarded check near the end throws out of the method.
        /// </summary>
        public void parvanehTamdid2(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3 ,int com1, string ch,string noeprint)
        {
           // Hides comboBox1 and label1 before the viewer is filled; they stay hidden while the
           // dialog is open.
           comboBox1.Visible = false;
             
                label1.Visible = false;
                // A new report instance is made on each call, so parameter values and the Text2
                // change below never carry over from an earlier call.
                Report.parvanehorTamdidTwo report = new Report.parvanehorTamdidTwo();

                // Typed dataset whose named tables receive every Fill below; the report is bound
                // to the whole dataset, so each name used in Tables[...] must exist in it.
                DataSetParvane ParvaneSave = new DataSetParvane();

                // Adapters are declared up front, and each H_Table_Parvane adapter after the first
                // is replaced by a new instance just before it is used.
                SqlDataAdapter H_Table_ParvaneSave = new SqlDataAdapter();
                SqlDataAdapter H_Table_Parvane2Save = new SqlDataAdapter();
                SqlDataAdapter H_Table_Parvane3Save = new SqlDataAdapter();
                SqlDataAdapter H_Table_Parvane4Save = new SqlDataAdapter();
                SqlDataAdapter H_Table_Parvane5Save = new SqlDataAdapter();
                SqlDataAdapter H_Table_Parvane6 = new SqlDataAdapter();
                // The six amzakonadegan adapters are used only inside the guarded block below.
                SqlDataAdapter amzakonadeganDehyar = new SqlDataAdapter();
                SqlDataAdapter amzakonadeganNazer = new SqlDataAdapter();
                SqlDataAdapter amzakonadeganMemari = new SqlDataAdapter();
                SqlDataAdapter amzakonadeganTraraheSaze = new SqlDataAdapter();
                SqlDataAdapter amzakonadeganNazer1 = new SqlDataAdapter();
                SqlDataAdapter amzakonadeganMali = new SqlDataAdapter();
                SqlDataAdapter H_Table_Parvane7 = new SqlDataAdapter();



                // ParvaneInInternet picks the connection for all seven H_Table_Parvane reads:
                // ConEnternet when true, con otherwise. Each read filters on the trimmed code_dy
                // and on Id, and a null Id is sent as an empty string.
                if (ClsFunction.ParvaneInInternet)
                    H_Table_ParvaneSave.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ",ClsFunction.ConEnternet);
                else
                    H_Table_ParvaneSave.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.con);
                H_Table_ParvaneSave.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
                H_Table_ParvaneSave.SelectCommand.Parameters.AddWithValue("@id", Id ?? "");
                // Rows are appended to the typed table; the dataset is new, so each table ends up
                // holding only the rows for this code_dy and Id.
                H_Table_ParvaneSave.Fill(ParvaneSave.Tables["H_Table_Parvane"]);

                H_Table_Parvane2Save = new SqlDataAdapter();
                if (ClsFunction.ParvaneInInternet)
                    H_Table_Parvane2Save.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
                else
                    H_Table_Parvane2Save.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.con);
                H_Table_Parvane2Save.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
                H_Table_Parvane2Save.SelectCommand.Parameters.AddWithValue("@id", Id ?? "");

                H_Table_Parvane2Save.Fill(ParvaneSave.Tables["H_Table_Parvane2"]);

                H_Table_Parvane3Save = new SqlDataAdapter();
                if (ClsFunction.ParvaneInInternet)
                    H_Table_Parvane3Save.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
                else
                    H_Table_Parvane3Save.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.con);
                H_Table_Parvane3Save.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
                H_Table_Parvane3Save.SelectCommand.Parameters.AddWithValue("@id", Id ?? "");

                H_Table_Parvane3Save.Fill(ParvaneSave.Tables["H_Table_Parvane3"]);


                H_Table_Parvane4Save = new SqlDataAdapter();
                if (ClsFunction.ParvaneInInternet)
                    H_Table_Parvane4Save.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
                else
                    H_Table_Parvane4Save.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.con);
                H_Table_Parvane4Save.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
                H_Table_Parvane4Save.SelectCommand.Parameters.AddWithValue("@id", Id ?? "");

                H_Table_Parvane4Save.Fill(ParvaneSave.Tables["H_Table_Parvane4"]);

                H_Table_Parvane5Save = new SqlDataAdapter();
                if (ClsFunction.ParvaneInInternet)
                    H_Table_Parvane5Save.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
                else
                    H_Table_Parvane5Save.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.con);
                H_Table_Parvane5Save.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
                H_Table_Parvane5Save.SelectCommand.Parameters.AddWithValue("@id", Id ?? "");

                // H_Table_Parvane5 needs at least one row, because its Ersal column later decides
                // whether signers and the barcode are loaded and whether the draft title is used.
                H_Table_Parvane5Save.Fill(ParvaneSave.Tables["H_Table_Parvane5"]);


                H_Table_Parvane6 = new SqlDataAdapter();
                if (ClsFunction.ParvaneInInternet)
                    H_Table_Parvane6.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
                else
                    H_Table_Parvane6.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.con);
                H_Table_Parvane6.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
                H_Table_Parvane6.SelectCommand.Parameters.AddWithValue("@id", Id ?? "");

                H_Table_Parvane6.Fill(ParvaneSave.Tables["H_Table_Parvane6"]);

                H_Table_Parvane7 = new SqlDataAdapter();
                if (ClsFunction.ParvaneInInternet)
                    H_Table_Parvane7.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
                else
                    H_Table_Parvane7.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.con);
                H_Table_Parvane7.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
                H_Table_Parvane7.SelectCommand.Parameters.AddWithValue("@id", Id ?? "");

                H_Table_Parvane7.Fill(ParvaneSave.Tables["H_Table_Parvane7"]);

                //**************Barcode
                BarcodeWriter qrcode = new BarcodeWriter();
                qrcode.Format = BarcodeFormat.QR_CODE;
                // The QR code encodes a report link whose query carries the trimmed code_dy and
                // Id, so scanning it leads back to this record; Id is appended as given, without
                // URL encoding.
                Image image2 = qrcode.Write("http://203.0.113.25:810/FormJame/Frm_ReportPS.aspx?Noe=7&code_dy=" + ClsFunction.code_dy.Trim() + "&Id=" + Id);
                Bitmap bitmap2 = new Bitmap(image2);
                // Saves the image as a BMP in a Temporary folder under the current working
                // directory, overwriting any earlier a.bmp. The folder must exist, and this Save
                // is outside the try, so a failure here throws instead of taking the silent return
                // below.
                bitmap2.Save(System.IO.Path.Combine(System.IO.Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));
                byte[] loadData;
                try
                {
                    // Reads the same file back to get the bytes stored in imgbarcod; the backslash
                    // path equals the Path.Combine result on Windows. Any read error makes the
                    // method return before the report is built or shown.
                    loadData = System.IO.File.ReadAllBytes(System.IO.Directory.GetCurrentDirectory() + @"\Temporary\a.bmp");
                }
                catch
                {
                    return; 
                }

                // Clears this user's earlier barcode rows, so the select further down returns only
                // the image inserted in this call, or no row when the insert is skipped.
                ClsFunction.FunQry(false, "delete from Table_ImageBarcode where IdKarbar='" + ClsFunction.IdKarbar + "'");

                SqlCommand sqlCmd = new SqlCommand();
                // The insert uses ExecuteNonQuery on Fensaro.set_data.con, so that connection
                // must already be open. The Fill calls don't need this, because
                // SqlDataAdapter.Fill opens a closed connection itself and closes it again.
                sqlCmd.Connection = Fensaro.set_data.con;
                // The insert writes only IdKarbar and the image bytes, so duplicates per user are
                // avoided only by the delete above.
                sqlCmd.CommandText = " insert into Table_ImageBarcode  (IdKarbar ,imgbarcod)" +
                    "values (@IdKarbar ,@imgbarcod)  " +
                    "  ";
                sqlCmd.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
                // The bitmap bytes are bound as a parameter; the command is only prepared here and
                // runs inside the condition below.
                sqlCmd.Parameters.AddWithValue("@imgbarcod", loadData);


                try
                {
                    // The non-short-circuit | evaluates both sides, so Rows[0] and Substring(0,2)
                    // always run. An empty H_Table_Parvane5 or a code_dy shorter than two
                    // characters throws, and the empty catch then skips the insert and all signer
                    // reads. Example: Ersal false and code_dy starting "04" gives false | false,
                    // so nothing in the block runs.
                    if (Convert.ToBoolean(ParvaneSave.Tables["H_Table_Parvane5"].Rows[0]["Ersal"]) | ClsFunction.code_dy.Substring(0,2)!="04")
                    {
                    // Stores the barcode for IdKarbar; if this throws, the signer reads after it
                    // are skipped too, because they share the same try.
                    sqlCmd.ExecuteNonQuery();


                    amzakonadeganDehyar = new SqlDataAdapter();
                    // Each signer query reads at most one amzakonadegan row for one role text. The
                    // row's date_as to date_ta window must contain date_roze, and its location
                    // codes must match the ClsFunction values. ORDER BY date_ta DESC makes TOP(1)
                    // take the row whose window ends latest. These reads always use
                    // ClsFunction.con, whatever ParvaneInInternet says.
                    amzakonadeganDehyar.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'سوم'"
                        + "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC"
                        , ClsFunction.con);
                    amzakonadeganDehyar.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
                    amzakonadeganDehyar.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    amzakonadeganDehyar.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    amzakonadeganDehyar.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    amzakonadeganDehyar.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    // In all six signer queries, the code_dy column is matched against
                    // ClsFunction.code_dya, not code_dy.
                    amzakonadeganDehyar.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    amzakonadeganDehyar.Fill(ParvaneSave.Tables["amzakonadeganDehyar"]);

                    amzakonadeganNazer = new SqlDataAdapter();
                    // Same query shape with a different role text; the result fills
                    // amzakonadeganNazer.
                    amzakonadeganNazer.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر فنی'"
                        + "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC"
                        , ClsFunction.con);
                    amzakonadeganNazer.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
                    amzakonadeganNazer.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    amzakonadeganNazer.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    amzakonadeganNazer.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    amzakonadeganNazer.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    amzakonadeganNazer.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    amzakonadeganNazer.Fill(ParvaneSave.Tables["amzakonadeganNazer"]);


                    amzakonadeganMemari = new SqlDataAdapter();
                    amzakonadeganMemari.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح معماری'"
                        + "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC"
                        , ClsFunction.con);
                    amzakonadeganMemari.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
                    amzakonadeganMemari.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    amzakonadeganMemari.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    amzakonadeganMemari.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    amzakonadeganMemari.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    amzakonadeganMemari.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    amzakonadeganMemari.Fill(ParvaneSave.Tables["amzakonadeganMemari"]);


                    amzakonadeganTraraheSaze = new SqlDataAdapter();
                    amzakonadeganTraraheSaze.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح سازه'"
                        + "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC"
                        , ClsFunction.con);
                    amzakonadeganTraraheSaze.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
                    amzakonadeganTraraheSaze.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    amzakonadeganTraraheSaze.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    amzakonadeganTraraheSaze.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    amzakonadeganTraraheSaze.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    amzakonadeganTraraheSaze.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    amzakonadeganTraraheSaze.Fill(ParvaneSave.Tables["amzakonadeganTraraheSaze"]);


                    amzakonadeganNazer1 = new SqlDataAdapter();
                    amzakonadeganNazer1.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر'"
                      + "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC"
                      , ClsFunction.con);
                    amzakonadeganNazer1.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
                    amzakonadeganNazer1.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    amzakonadeganNazer1.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    amzakonadeganNazer1.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    amzakonadeganNazer1.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    amzakonadeganNazer1.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    amzakonadeganNazer1.Fill(ParvaneSave.Tables["amzakonadeganNazer1"]);

                    amzakonadeganMali = new SqlDataAdapter();
                    // Last signer read. A missing match leaves its table empty rather than
                    // failing, so the report gets no row for that role.
                    amzakonadeganMali.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'دوم'"
                      + "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC"
                      , ClsFunction.con);
                    amzakonadeganMali.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
                    amzakonadeganMali.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    amzakonadeganMali.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    amzakonadeganMali.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    amzakonadeganMali.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    amzakonadeganMali.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    amzakonadeganMali.Fill(ParvaneSave.Tables["amzakonadeganMali"]);
                    }
                }
                catch
                {
                }






                // Both branches build the same query on ClsFunction.con. When the insert was
                // skipped, this table stays empty and the report has no QR image.
                SqlDataAdapter Table_ImageBarcode = new SqlDataAdapter();
                if (ClsFunction.ParvaneInInternet)
                    Table_ImageBarcode.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar='" + ClsFunction.IdKarbar + "' ", ClsFunction.con);
                else
                    Table_ImageBarcode.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar='" + ClsFunction.IdKarbar + "' ", ClsFunction.con);
                Table_ImageBarcode.Fill(ParvaneSave.Tables["Table_ImageBarcode"]);


                // The dataset is bound before rep_set.seting is called and before the selection
                // formula and parameters are set.
                report.SetDataSource(ParvaneSave);
                calriro.rep_set.seting(report);
                // Id is inserted unquoted, so it must be numeric text for the formula to parse.
                // Example: code_dy " 12 " and Id "57" give {H_Table_Parvane.code_dy}='12' and
                // {H_Table_Parvane.id}=57.
                report.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id;

                // Place names come from Classfrm and the other values from ClsFunction statics,
                // which must be set before this call. Each name passed must match a parameter
                // defined in the report.
                report.SetParameterValue("name_os", Classfrm.OstanName);
                report.SetParameterValue("nameb", Classfrm.BakhshName);
                report.SetParameterValue("namedy", Classfrm.DehyariName);
                report.SetParameterValue("namesh", Classfrm.ShahrestanName);
                report.SetParameterValue("noezamin", ClsFunction.s2);
                report.SetParameterValue("noesagf", ClsFunction.s12);
                report.SetParameterValue("Mehdas", ClsFunction.m2);
                report.SetParameterValue("noeeskelet", ClsFunction.e12);
                report.SetParameterValue("noenoma", ClsFunction.m12);
                report.SetParameterValue("Generji", ClsFunction.g2);
                report.SetParameterValue("nm1", ClsFunction.ss12);
                report.SetParameterValue("nm2", ClsFunction.ss22);
                report.SetParameterValue("noma", ClsFunction.noe2);
                report.SetParameterValue("aeinname", ClsFunction.ch2);


                // com1 picks the copy label: 0, 1 or 2 set NoePrint to one of three texts, and any
                // other value sets nothing here.
                if (com1 == 0) report.SetParameterValue("NoePrint", "نسخه دهیاری");
                if (com1 == 1) report.SetParameterValue("NoePrint", "نسخه مالک");
                if (com1 == 2) report.SetParameterValue("NoePrint", "نسخه بایگانی");

                // Draft case, the exact opposite of the earlier condition: Ersal false and code_dy
                // starting "04". The non-short-circuit & evaluates both sides, and this check sits
                // outside any try, so an empty H_Table_Parvane5 throws here.
                if (!Convert.ToBoolean(ParvaneSave.Tables["H_Table_Parvane5"].Rows[0]["Ersal"]) & ClsFunction.code_dy.Substring(0,2)=="04")
                {
                   
                    // If Text2 is not a TextObject, as gives null and the next assignment throws;
                    // otherwise its text is replaced with the draft title.
                    TextObject txt = report.ReportDefinition.ReportObjects["Text2"] as TextObject;
                    txt.Text = "گواهی تمدید پروانه(پیش نویس)";
                }

                // The viewer gets the report only after every parameter and the title change are
                // applied; ShowDialog then blocks until the user closes the form.
                crystalReportViewer1.ReportSource = report;
                this.ShowDialog();

        }
    }
}
