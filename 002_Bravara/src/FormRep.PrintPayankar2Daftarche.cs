/*
 * Builds and shows or prints two Crystal Reports for one permit record identified by Id within the
 * current code_dy: a completion certificate and a booklet page. Both methods fill a typed
 * DataSetParvane from the seven H_Table_Parvane tables, reading from ClsFunction.ConEnternet or
 * ClsFunction.con depending on ClsFunction.ParvaneInInternet. They also fill signer tables from
 * amzakonadegan, then bind the dataset, a record-selection formula and name parameters to the
 * report. The certificate path also renders a QR code, stores its bytes in Table_ImageBarcode
 * keyed by the current user, and reads them back into the dataset so the report can show the
 * image. The two private helpers bind the shared query parameters, so each must run after its
 * adapter's SelectCommand is assigned.
 */
using Fensaro;
using CrystalDecisions.CrystalReports.Engine;
using System;
using System.Data.SqlClient;
using System.Drawing;
using System.Drawing.Imaging;
using System.Linq;
using System.Windows.Forms;
using Bravara.Report;
using Miritor;
using set_data = Fensaro.set_data;
using System.IO;

namespace Bravara
{
    public partial class FormRep : Form
    {
       

        /// <summary>
        /// Prints the completion certificate for permit Id; of its parameters, only Id, com1 and
        /// noeprint affect the output. com1 picks the copy label, and noeprint "1" sends the report
        /// straight to the printer instead of the viewer. The Ersal flag in H_Table_Parvane7 and
        /// the first two characters of code_dy decide whether the barcode is stored, whether
        /// signers are loaded, and whether the title is changed.
        /// </summary>
        public void PrintParvanePayankar2_1(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1, string ch,
        string noeprint)
        {
            // The copy-type selector is shown for this report and hidden again by
            // PrintParvaneDaftarche.
            comboBox1.Visible = true;
            label1.Visible = true;

            // Each DataTable name passed to Fill below must match the table the report was
            // designed against, or the report shows no data for it.
            payankarorT r = new payankarorT();
            DataSetParvane ds = new DataSetParvane();
            SqlDataAdapter da = new SqlDataAdapter();
            SqlDataAdapter da1 = new SqlDataAdapter();
            SqlDataAdapter da2 = new SqlDataAdapter();
            SqlDataAdapter da3 = new SqlDataAdapter();
            SqlDataAdapter da4 = new SqlDataAdapter();
            SqlDataAdapter da5 = new SqlDataAdapter();
            SqlDataAdapter da6 = new SqlDataAdapter();
            SqlDataAdapter da7 = new SqlDataAdapter();
            SqlDataAdapter da8 = new SqlDataAdapter();
            // These adapters are only declared here and are each created just before use.
            SqlDataAdapter da9, da10, da11, da12, da14;
            // The permit tables may live on the internet connection. The signer and barcode tables
            // further down are always read through ClsFunction.con.
            if (ClsFunction.ParvaneInInternet)
            {
                da6.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            }
            else
            {
                da6.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.con);
            }
            // The helper adds parameters to SelectCommand, so it has to follow the command
            // assignment or it would dereference null.
            AddParvaneParameters(da6, Id);
            // Each of the seven Parvane tables is filtered by the same trimmed code_dy and Id
            // pair, so each holds only rows for this one permit.
            da6.Fill(ds, "H_Table_Parvane");
            da7 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                da7.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            }
            else
            {
                da7.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            }
            AddParvaneParameters(da7, Id);
            da7.Fill(ds, "H_Table_Parvane2");
            da8 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                da8.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            }
            else
            {
                da8.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            }
            AddParvaneParameters(da8, Id);
            da8.Fill(ds, "H_Table_Parvane3");
            da9 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                da9.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            }
            else
            {
                da9.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            }
            AddParvaneParameters(da9, Id);
            da9.Fill(ds, "H_Table_Parvane4");
            da10 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                da10.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            }
            else
            {
                da10.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            }
            AddParvaneParameters(da10, Id);
            da10.Fill(ds, "H_Table_Parvane5");

            da11 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                da11.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            }
            else
            {
                da11.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            }
            AddParvaneParameters(da11, Id);
            da11.Fill(ds, "H_Table_Parvane6");
            da12 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                da12.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            }
            else
            {
                da12.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            }
            AddParvaneParameters(da12, Id);
            da12.Fill(ds, "H_Table_Parvane7");
            // The QR payload is a report URL with Noe=2, the trimmed code_dy and the raw Id
            // appended as query values.
            string websitaddress = "http://203.0.113.10:810/FormJame/Frm_ReportPS.aspx?Noe=2&code_dy=" + ClsFunction.code_dy.Trim() + "&Id=" + Id;
            var writer = new ZXing.BarcodeWriter();
            writer.Format = ZXing.BarcodeFormat.QR_CODE;
            var result = writer.Write(websitaddress);
            var barcodeBitmap = new Bitmap(result);
            // The bitmap goes to a fixed file name under the working directory, so every call
            // overwrites the previous image.
            barcodeBitmap.Save(Directory.GetCurrentDirectory() + @"\Temporary\a" + ".bmp");
            byte[] img;
            try
            {
                // If the file cannot be read back, the method returns before the viewer is shown
                // or anything is printed.
                img = File.ReadAllBytes(Directory.GetCurrentDirectory() + @"\Temporary\a" + ".bmp");
            }
            catch
            {
                return;
            }
            // Clears earlier barcode rows for the current user, so the select further down finds
            // only this call's image if the insert runs.
            ClsFunction.FunQry(false,"delete from Table_ImageBarcode where IdKarbar='"+ClsFunction.IdKarbar+"'");
            SqlCommand Command = new SqlCommand();
            // The insert uses set_data.con, not the connection the permit tables came from.
            // ExecuteNonQuery needs this connection to be open already.
            Command.Connection = set_data.con;
            Command.CommandText = " insert into Table_ImageBarcode  (IdKarbar ,imgbarcod)values (@IdKarbar ,@imgbarcod)   ";
            Command.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            Command.Parameters.AddWithValue("@imgbarcod", img);
           
            try
            {
                // The non-short-circuit | evaluates both sides. The block runs when the permit is
                // marked sent (Ersal true) or when code_dy does not start with "04". Any exception
                // here, including a missing Parvane7 row or a closed connection, is swallowed, and
                // the barcode and signer tables stay empty.
                if (Convert.ToBoolean(ds.Tables["H_Table_Parvane7"].Rows[0]["Ersal"]) | ClsFunction.code_dy.Substring(0, 2) != "04")
                {
                    Command.ExecuteNonQuery();
                    // Each signer query takes the single appointment for one role whose date_as to
                    // date_ta range contains date_roze in the same area codes. If two appointments
                    // both cover that date, the one with the later date_ta wins because of the
                    // descending sort.
                    da.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=" +
                   "@date_roze and  amzakonade=N'سوم'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya " +
                   " ORDER BY date_ta DESC", ClsFunction.con);
                    // @code_dy in this SQL is bound to ClsFunction.code_dya by the helper, not to
                    // code_dy.
                    AddAmzakonadeganParameters(da);
                    da.Fill(ds, "amzakonadeganDehyar");
                    da1.SelectCommand = new SqlCommand(" select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=" +
                    "@date_roze and  amzakonade=N'ناظر فنی'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya  " +
                    " ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da1);
                    da1.Fill(ds, "amzakonadeganNazer");
                    da2.SelectCommand = new SqlCommand(" select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=" +
                       "@date_roze and  amzakonade=N'طراح معماری'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya " +
                       " ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da2);
                    da2.Fill(ds, "amzakonadeganMemari");
                    da3.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=" +
                     "@date_roze and  amzakonade=N'طراح سازه'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya " +
                     " ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da3);
                    da3.Fill(ds, "amzakonadeganTraraheSaze");
                    da4.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=" +
                        "@date_roze and  amzakonade=N'ناظر'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya  " +
                        " ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da4);
                    // Two different roles, ناظر and ناظر فنی, are loaded into separate tables,
                    // amzakonadeganNazer1 and amzakonadeganNazer.
                    da4.Fill(ds, "amzakonadeganNazer1");
                    da5.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=" +
                       "@date_roze and  amzakonade=N'دوم'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya " +
                       " ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da5);
                    da5.Fill(ds, "amzakonadeganMali");
                }
            }
            catch
            {
                
            }
            // Only the row inserted at 144 for the current user can match here. It is read from
            // the database the insert went to through set_data.con.
            da14 = new SqlDataAdapter();
            // Both branches use the same SQL and connection, so ParvaneInInternet makes no
            // difference to this read.
            if (ClsFunction.ParvaneInInternet)
                da14.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar" +
                        " ", ClsFunction.con);
            else
                da14.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar" +
                     " ", ClsFunction.con);
            da14.SelectCommand.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            da14.Fill(ds, "Table_ImageBarcode");
            // The data source is bound before the selection formula and parameter values are
            // applied to the report.
            r.SetDataSource(ds);
            calriro.rep_set.seting(r);
            // Id is concatenated without quotes, so it has to be numeric text for the Crystal
            // formula to parse. For example, code_dy " 0412 " and Id "15" produce
            // "{H_Table_Parvane.code_dy}='0412'  and {H_Table_Parvane.id}=15".
            r.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id + "";
            r.SetParameterValue("name_os", Classfrm.OstanName);
            r.SetParameterValue("nameb", Classfrm.BakhshName);
            r.SetParameterValue("namedy", Classfrm.DehyariName);
            r.SetParameterValue("namesh", Classfrm.ShahrestanName);
            // Only com1 values 0, 1 and 2 set a copy label, for the dehyari, owner and archive
            // copies. Any other value leaves NoePrint without a value.
            if (com1 == 0) r.SetParameterValue("NoePrint", "نسخه دهیاری");
            if (com1 == 1) r.SetParameterValue("NoePrint", "نسخه مالک");
            if (com1 == 2) r.SetParameterValue("NoePrint", "نسخه بایگانی");
            // This is the exact complement of the earlier condition: the permit is not sent and
            // code_dy starts with "04". In that case the Text2 heading is replaced with the draft
            // version of the certificate title.
            if (!Convert.ToBoolean(ds.Tables["H_Table_Parvane7"].Rows[0]["Ersal"]) & ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                TextObject text1 = r.ReportDefinition.ReportObjects["Text2"] as TextObject;
                text1.Text = "گواهی پایان کار ساختمانی(پیش نویس)";
            }
                // The source is assigned before branching, so the viewer holds the report in both
                // the print and the show paths.
                crystalReportViewer1.ReportSource = r;
            if (noeprint == "1")
            {
                r.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA3;
                // Prints one copy, uncollated, from page 1 through page 1000, which covers every
                // page the report can produce in practice.
                r.PrintToPrinter(1, false, 1, 1000);
            }
            else
            {
                // ShowDialog is only called when the form is not already visible, so a form that
                // is already open just shows the new report source.
                if (!this.Visible) this.ShowDialog();
            }


        }   
         
        
    
   

    /// <summary>
    /// Shows the booklet page for permit Id with sal passed as the Sal report parameter. It always
    /// opens the form modally.
    /// </summary>
    public void PrintParvaneDaftarche(string Id, string sal)
        {
            // The copy-type selector has no meaning for this report, so it is hidden.
            comboBox1.Visible = false;
            label1.Visible = false;

            RepParvaneDA5 r = new RepParvaneDA5();
             DataSetParvane ds = new DataSetParvane();
            SqlDataAdapter da = new SqlDataAdapter();
            SqlDataAdapter da1 = new SqlDataAdapter();
            // Only two signer roles are loaded here, against the six in the certificate path. This
            // block has no try/catch, so a failure aborts the method before the form opens.
            da.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=" +
        "@date_roze and  amzakonade=N'سوم'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya " +
        " ORDER BY date_ta DESC", ClsFunction.con);
            AddAmzakonadeganParameters(da);
            da.Fill(ds, "amzakonadeganDehyar");
            da1.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=" +
        "@date_roze and  amzakonade=N'ناظر فنی'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya " +
        " ORDER BY date_ta DESC", ClsFunction.con);
            AddAmzakonadeganParameters(da1);
            da1.Fill(ds, "amzakonadeganNazer");

            SqlDataAdapter da6 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                da6.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            }
            else
            {
                da6.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.con);
            }
            AddParvaneParameters(da6, Id);
            da6.Fill(ds, "H_Table_Parvane");
            SqlDataAdapter da7 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                da7.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            }
            else
            {
                da7.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            }
            AddParvaneParameters(da7, Id);
            da7.Fill(ds, "H_Table_Parvane2");
            SqlDataAdapter da8 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                da8.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            }
            else
            {
                da8.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            }
            AddParvaneParameters(da8, Id);
            da8.Fill(ds, "H_Table_Parvane3");
            SqlDataAdapter da9 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                da9.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            }
            else
            {
                da9.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            }
            AddParvaneParameters(da9, Id);
            da9.Fill(ds, "H_Table_Parvane4");
            SqlDataAdapter da10 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                da10.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            }
            else
            {
                da10.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            }
            AddParvaneParameters(da10, Id);
            da10.Fill(ds, "H_Table_Parvane5");

            SqlDataAdapter da11 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                da11.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            }
            else
            {
                da11.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            }
            AddParvaneParameters(da11, Id);
            da11.Fill(ds, "H_Table_Parvane6");
            SqlDataAdapter da12 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                da12.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            }
            else
            {
                da12.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            }
            AddParvaneParameters(da12, Id);
            da12.Fill(ds, "H_Table_Parvane7");
            // Unlike the certificate, this report gets no barcode table and no copy label. Its
            // parameter names use underscores (name_b, name_dy, name_sh) and must match this
            // report's definitions.
            r.SetDataSource(ds);
            calriro.rep_set.seting(r);
            r.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id + "";
            r.SetParameterValue("name_b", Classfrm.BakhshName);
            r.SetParameterValue("name_dy", Classfrm.DehyariName);
            r.SetParameterValue("name_sh", Classfrm.ShahrestanName);
            r.SetParameterValue("Sal", sal);
            crystalReportViewer1.ReportSource = r;
            this.ShowDialog();
        }

        /// <summary>
        /// Binds the filter shared by all Parvane queries: the trimmed global code_dy and the given
        /// Id, with a null Id sent as DBNull.
        /// </summary>
        private static void AddParvaneParameters(SqlDataAdapter adapter, string Id)
        {
            adapter.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            adapter.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
        }

        /// <summary>
        /// Binds the six values shared by every amzakonadegan query: the report date from set_data
        /// and five area codes from ClsFunction. Any null is sent as DBNull.
        /// </summary>
        private static void AddAmzakonadeganParameters(SqlDataAdapter adapter)
        {
            adapter.SelectCommand.Parameters.AddWithValue("@date_roze", (object)set_data.date_roze ?? DBNull.Value);
            adapter.SelectCommand.Parameters.AddWithValue("@code_a", (object)ClsFunction.code_a ?? DBNull.Value);
            adapter.SelectCommand.Parameters.AddWithValue("@code_sh", (object)ClsFunction.code_sh ?? DBNull.Value);
            adapter.SelectCommand.Parameters.AddWithValue("@code_b", (object)ClsFunction.code_b ?? DBNull.Value);
            adapter.SelectCommand.Parameters.AddWithValue("@code_da", (object)ClsFunction.code_da ?? DBNull.Value);
            // The @code_dya name is bound to ClsFunction.code_dya, which the SQL compares against
            // the code_dy column.
            adapter.SelectCommand.Parameters.AddWithValue("@code_dya", (object)ClsFunction.code_dya ?? DBNull.Value);
        }

    }
}
