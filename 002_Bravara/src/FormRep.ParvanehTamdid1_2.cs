/*
 * Builds and shows the printable certificate for one renewed building permit, identified by the
 * current village code and a permit Id. It fills a typed DataSet with seven permit tables, writes
 * a QR image of a lookup URL to disk and stores its bytes as a per-user row. When the permit is
 * marked sent, or the village code does not start with "04", it also loads the six signer rows. It
 * then binds the DataSet and report parameters to the Crystal report and opens the form modally.
 * The QR row and the signer rows are shared with other code only through database tables keyed by
 * the current user.
 */
using Bravara.Report;
using CrystalDecisions.Shared;
using System;
using System.Data.OleDb;
using System.Data.SqlClient;
using System.Windows.Forms;
using Miritor;
using CrystalDecisions.CrystalReports.Engine;
using System.IO;
using System.Drawing;
using ZXing;
using ZXing.QrCode;

namespace Bravara
{
    public partial class FormRep : Form
    {

        private static void AddAmzaParameters(SqlCommand command)
        {
            command.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
            command.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
            command.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
            command.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
            command.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
            command.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
        }

        /// <summary>
        /// Only Id and com1 are read here; the report's text parameters come from ClsFunction and
        /// Classfrm fields. Rows are read from the database and the dialog blocks until the user
        /// closes it.
        /// </summary>
        public void parvanehTamdid1_2(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1 ,string ch,string noeprint)
        {
            // The combo box and its label are hidden, so this report is shown without that
            // selector.
            comboBox1.Visible = false;
            label1.Visible = false;
            parvanehorTamdidT rpt = new parvanehorTamdidT();
            // Each Fill below targets a table name that the report reads from this typed DataSet,
            // so a renamed table leaves its report section empty.
            DataSetParvane dst = new DataSetParvane();

            SqlDataAdapter da = new SqlDataAdapter();

            // ParvaneInInternet chooses ConEnternet or con for the seven permit tables only; the
            // signer and barcode queries always use other connections.
            if (ClsFunction.ParvaneInInternet)
                da.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            // Every permit query filters on @code_dy and @Id, so both must be bound on the command
            // before Fill runs.
            AddParvaneParameters(da.SelectCommand, Id);

            da.Fill(dst, "H_Table_Parvane");

            SqlDataAdapter da2 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da2.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da2.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            AddParvaneParameters(da2.SelectCommand, Id);

            da2.Fill(dst, "H_Table_Parvane2");


            SqlDataAdapter da3 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da3.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da3.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            AddParvaneParameters(da3.SelectCommand, Id);

            da3.Fill(dst, "H_Table_Parvane3");

            SqlDataAdapter da4 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da4.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da4.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            AddParvaneParameters(da4.SelectCommand, Id);

            da4.Fill(dst, "H_Table_Parvane4");

            SqlDataAdapter da5 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da5.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da5.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            AddParvaneParameters(da5.SelectCommand, Id);
            
            da5.Fill(dst, "H_Table_Parvane5");

            SqlDataAdapter da6 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da6.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da6.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            AddParvaneParameters(da6.SelectCommand, Id);

            da6.Fill(dst, "H_Table_Parvane6");

            SqlDataAdapter da7 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da7.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da7.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            AddParvaneParameters(da7.SelectCommand, Id);

            da7.Fill(dst, "H_Table_Parvane7");

            // The QR code encodes a lookup URL built from the trimmed village code and the permit
            // Id.
            var writer = new ZXing.BarcodeWriter();
            writer.Format = ZXing.BarcodeFormat.QR_CODE;


            var d = writer.Write("http://203.0.113.25:810/FormJame/Frm_ReportPS.aspx?Noe=6&code_dy=" + ClsFunction.code_dy.Trim() + "&Id=" + Id);
            var img = new System.Drawing.Bitmap((Image)d);
            // The image is saved as Temporary\a.bmp under the current directory and then read back
            // as bytes. Each call overwrites the same file.
            img.Save(System.IO.Path.Combine(Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));
            byte[] qrCodeAsByteA;



            try
            {
                // This is the same file path that Path.Combine built above, written with literal
                // backslashes.
                qrCodeAsByteA = File.ReadAllBytes(Directory.GetCurrentDirectory() + "\\Temporary\\a.bmp");
            }
            catch
            {
                // If the file cannot be read, the method returns without showing the report or any
                // message.
                return;
            }

            // Deleting the user's earlier image row first leaves at most the one row inserted
            // below, so the later barcode query for this IdKarbar returns only the current QR
            // code. If the insert is skipped, the table has no row for the user and the report
            // gets no image.
            ClsFunction.FunQry(false, "delete from Table_ImageBarcode where IdKarbar='" + ClsFunction.IdKarbar + "'");

            SqlCommand com = new SqlCommand();
            // The image row is written through Fensaro.set_data.con and read back from the same
            // database, also when ParvaneInInternet is set.
            com.Connection = Fensaro.set_data.con;

            com.CommandText = " insert into Table_ImageBarcode " +
                                     " (IdKarbar ,imgbarcod)" +
                                     "values (@IdKarbar ,@imgbarcod)   ";

            com.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            com.Parameters.AddWithValue("@imgbarcod", qrCodeAsByteA);

            try
            {
                // The officials' signatures and the QR image row are loaded only when the permit
                // is marked sent or the village code does not start with "04"; otherwise the
                // certificate prints without them. Rows[0] throws if H_Table_Parvane5 has no row
                // for this permit, and the catch below then shows the error; the certificate is
                // still shown, without them.
                if ((Convert.ToBoolean(dst.Tables["H_Table_Parvane5"].Rows[0]["Ersal"])) | ClsFunction.code_dy.Substring(0, 2) != "04")
                {
                    com.ExecuteNonQuery();


                    SqlDataAdapter da8 = new SqlDataAdapter();
                    // Each signer query picks the row whose date_as..date_ta range contains
                    // date_roze and whose role label matches. If several rows qualify, top(1) with
                    // date_ta DESC keeps the one with the latest end date.
                    da8.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'سوم'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzaParameters(da8.SelectCommand);
                    // Each role goes into its own DataSet table, so the report can place each
                    // signature separately.
                    da8.Fill(dst, "amzakonadeganDehyar");

                    SqlDataAdapter da9 = new SqlDataAdapter();
                    da9.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر فنی'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzaParameters(da9.SelectCommand);
                    da9.Fill(dst, "amzakonadeganNazer");


                    SqlDataAdapter da10 = new SqlDataAdapter();
                    da10.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح معماری'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzaParameters(da10.SelectCommand);
                    da10.Fill(dst, "amzakonadeganMemari");

                    SqlDataAdapter da11 = new SqlDataAdapter();
                    da11.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح سازه'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzaParameters(da11.SelectCommand);
                    da11.Fill(dst, "amzakonadeganTraraheSaze");


                    SqlDataAdapter da12 = new SqlDataAdapter();
                    da12.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzaParameters(da12.SelectCommand);
                    da12.Fill(dst, "amzakonadeganNazer1");


                    SqlDataAdapter da13 = new SqlDataAdapter();
                    da13.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'دوم'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzaParameters(da13.SelectCommand);
                    da13.Fill(dst, "amzakonadeganMali");
                }
            }
            catch (Exception ex)
            {
                // An exception keeps whatever was filled before it. For example, if the third
                // signer query fails, the first two tables are still passed to the report.
                MessageBox.Show(ex.Message);
            }

            SqlDataAdapter da14 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da14.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
            else
                da14.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
            da14.SelectCommand.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            // This reads the image row back through ClsFunction.con for either ParvaneInInternet
            // setting, while the insert above used Fensaro.set_data.con.
            da14.Fill(dst, "Table_ImageBarcode");


            rpt.SetDataSource(dst);
            // The DataSet must be bound before the selection formula and the parameters below are
            // set.
            calriro.rep_set.seting(rpt);


            // Id is put into the formula without quotes, so the report compares id as a number.
            rpt.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id;
            rpt.SetParameterValue("name_os", Classfrm.OstanName);
            rpt.SetParameterValue("nameb", Classfrm.BakhshName);
            rpt.SetParameterValue("namedy", Classfrm.DehyariName);
            rpt.SetParameterValue("namesh", Classfrm.ShahrestanName);
            rpt.SetParameterValue("noezamin", ClsFunction.s2);
            rpt.SetParameterValue("noesagf", ClsFunction.s12);
            rpt.SetParameterValue("Mehdas", ClsFunction.m2);
            rpt.SetParameterValue("noeeskelet", ClsFunction.e12);
            rpt.SetParameterValue("noenoma", ClsFunction.m12);
            rpt.SetParameterValue("Generji", ClsFunction.g2);
            rpt.SetParameterValue("nm1", ClsFunction.ss12);
            rpt.SetParameterValue("nm2", ClsFunction.ss22);
            rpt.SetParameterValue("noma", ClsFunction.noe2);
            rpt.SetParameterValue("aeinname", ClsFunction.ch2);

            // com1 values 0, 1 and 2 choose the copy label. Any other value sets no NoePrint
            // parameter.
            if (com1 == 0)
                rpt.SetParameterValue("NoePrint", "نسخه دهیاری");

            if (com1 == 1)
                rpt.SetParameterValue("NoePrint", "نسخه مالک");

            if (com1 == 2)
                rpt.SetParameterValue("NoePrint", "نسخه بایگانی");

            // This negates the loading condition above, so exactly the permits printed without
            // signatures get the draft title. Rows[0] here is outside any try and needs at least
            // one H_Table_Parvane5 row.
            if ((!Convert.ToBoolean(dst.Tables["H_Table_Parvane5"].Rows[0]["Ersal"])) & ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                // The report must contain a text object named Text2; the as cast gives null if
                // that object is missing or of another type.
                TextObject TxB = rpt.ReportDefinition.ReportObjects["Text2"] as TextObject;
                TxB.Text = "گواهی تمدید پروانه(پیش نویس)";
            }

            crystalReportViewer1.ReportSource = rpt;
            // The dialog is shown modally, so the call returns only after the user closes the
            // viewer.
            this.ShowDialog();

        }
    }
}
