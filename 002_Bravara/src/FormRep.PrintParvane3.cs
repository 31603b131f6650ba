/*
 * Builds a permit report of type parvaneh3 for one record and then either prints it or shows it in
 * this form. It fills one typed DataSetParvane in a fixed sequence: six single-row lookups from
 * amzakonadegan, one per role, each valid on the current day; then seven H_Table_Parvane* tables
 * for the given Id; then a QR image that is stored per user in Table_ImageBarcode and read back.
 * The dataset is then bound to the report, and parameters and a record filter are set from shared
 * static fields of ClsFunction and Classfrm. Those shared fields, including the connections,
 * location codes, user id and date, must be set before this runs.
 */
using System;
using System.Data.SqlClient;
using System.Drawing;
using System.Windows.Forms;

namespace Bravara
{
    public partial class FormRep : Form
    {
        /// <summary>
        /// com1 picks the copy label, with 0, 1 or 2 each setting a different NoePrint text. A
        /// noeprint of "1" sends the report to the printer instead of showing it. Id is bound as a
        /// query parameter but is also spliced unquoted into the report's selection formula, so its
        /// text must read as a number there.
        /// </summary>
        public void PrintParvane3(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2,string n3, int com1, string ch, string noeprint)
        {
            // The combo box and its label are made visible before any data loads, so they appear
            // in both the print and the preview paths.
            comboBox1.Visible = true;
            label1.Visible = true;
            Report.parvaneh3 r1 = new Report.parvaneh3();
            DataSetParvane set = new DataSetParvane();

            SqlDataAdapter ada1 = new SqlDataAdapter();
            // This query takes the role row whose date_as..date_ta range contains date_roze and
            // whose five location codes match. When several periods cover the day, ORDER BY
            // date_ta DESC with top(1) keeps the one ending last. For example, with rows ending on
            // two later days, the later one wins. If no row matches, the table stays empty and the
            // report shows nothing for that role.
            ada1.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'سوم'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
            // Each null shared value is sent as an empty string rather than as an unset parameter,
            // so the query still runs but matches only rows holding an empty code. The @code_dy
            // value here comes from ClsFunction.code_dya, not from the trimmed code_dy used by the
            // permit queries below.
            ada1.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
            ada1.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
            ada1.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
            ada1.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
            ada1.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
            ada1.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya ?? "");
            // Each table name must exist in DataSetParvane, because the indexer returns null for
            // an unknown name and Fill then throws.
            ada1.Fill(set.Tables["amzakonadeganDehyar"]);

            SqlDataAdapter ada2 = new SqlDataAdapter();
            // This is the same lookup as above with a different fixed role value, and it lands in
            // amzakonadeganNazer.
            ada2.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر فنی'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
            ada2.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
            ada2.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
            ada2.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
            ada2.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
            ada2.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
            ada2.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya ?? "");
            ada2.Fill(set.Tables["amzakonadeganNazer"]);

            SqlDataAdapter ada3 = new SqlDataAdapter();
            // This is the same lookup for another role, and it lands in amzakonadeganMemari.
            ada3.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح معماری'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
            ada3.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
            ada3.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
            ada3.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
            ada3.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
            ada3.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
            ada3.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya ?? "");
            ada3.Fill(set.Tables["amzakonadeganMemari"]);
            
            SqlDataAdapter ada4 = new SqlDataAdapter();
            // This is the same lookup for another role, and it lands in amzakonadeganTraraheSaze.
            ada4.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح سازه'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
            ada4.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
            ada4.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
            ada4.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
            ada4.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
            ada4.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
            ada4.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya ?? "");
            ada4.Fill(set.Tables["amzakonadeganTraraheSaze"]);

            SqlDataAdapter ada5 = new SqlDataAdapter();
            // This is the same lookup for another role, and it lands in amzakonadeganNazer1.
            ada5.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
            ada5.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
            ada5.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
            ada5.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
            ada5.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
            ada5.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
            ada5.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya ?? "");
            ada5.Fill(set.Tables["amzakonadeganNazer1"]);

            SqlDataAdapter ada6 = new SqlDataAdapter();
            // This is the same lookup for the last role, and it lands in amzakonadeganMali.
            ada6.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'دوم'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
            ada6.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
            ada6.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
            ada6.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
            ada6.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
            ada6.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
            ada6.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya ?? "");
            ada6.Fill(set.Tables["amzakonadeganMali"]);


            SqlDataAdapter ada7 = new SqlDataAdapter();
            // When ParvaneInInternet is true, the permit tables are read through ConEnternet;
            // otherwise they are read through the local con. The seven permit queries all make
            // this same choice.
            if(ClsFunction.ParvaneInInternet)
            ada7.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
            ada7.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.con);
            // Trim is called directly on code_dy, so code_dy must be non-null here, unlike the
            // values guarded with ?? above. An empty Id or code_dy simply yields empty tables.
            ada7.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            ada7.SelectCommand.Parameters.AddWithValue("@id", Id);
            ada7.Fill(set.Tables["H_Table_Parvane"]);

            // The second through seventh permit tables repeat this pattern, each keyed by the same
            // code_dy and Id, so the report sees matching rows across all seven tables.
            SqlDataAdapter ada8 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                ada8.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                ada8.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            ada8.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            ada8.SelectCommand.Parameters.AddWithValue("@id", Id);
            ada8.Fill(set.Tables["H_Table_Parvane2"]);

            SqlDataAdapter ada9 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                ada9.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                ada9.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            ada9.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            ada9.SelectCommand.Parameters.AddWithValue("@id", Id);
            ada9.Fill(set.Tables["H_Table_Parvane3"]);

            SqlDataAdapter ada10 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                ada10.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                ada10.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            ada10.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            ada10.SelectCommand.Parameters.AddWithValue("@id", Id);
            ada10.Fill(set.Tables["H_Table_Parvane4"]);
            SqlDataAdapter ada11 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                ada11.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                ada11.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            ada11.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            ada11.SelectCommand.Parameters.AddWithValue("@id", Id);
            ada11.Fill(set.Tables["H_Table_Parvane5"]);
            SqlDataAdapter ada12 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                ada12.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                ada12.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            ada12.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            ada12.SelectCommand.Parameters.AddWithValue("@id", Id);
            ada12.Fill(set.Tables["H_Table_Parvane6"]);
            SqlDataAdapter ada13 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                ada13.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                ada13.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            ada13.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            ada13.SelectCommand.Parameters.AddWithValue("@id", Id);
            ada13.Fill(set.Tables["H_Table_Parvane7"]);


            // A QR code is generated from a fixed string, so every report produced here carries
            // the same code image.
            ZXing.BarcodeWriter barcodeWriter = new ZXing.BarcodeWriter
            {
                Format = ZXing.BarcodeFormat.QR_CODE,
            };
            System.Drawing.Bitmap v = new System.Drawing.Bitmap(barcodeWriter.Write("http://portal.example/DefaultA.aspx"));
            // The Temporary folder under the current directory must already exist. This save runs
            // outside any try block, so a failure here ends the method with an exception.
            v.Save(System.IO.Path.Combine(System.IO.Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));

            byte[] bytes;
            
                try
                {
                    // The file is read back as raw bytes so the image can be stored in a table the
                    // report can bind to. If the read fails, the method returns silently, and
                    // neither the report nor the form is shown.
                    bytes = System.IO.File.ReadAllBytes(System.IO.Directory.GetCurrentDirectory() + "\\Temporary\\a.bmp");

                }
                catch
                {
                    return;
                }
            
            
            // The user's previous barcode row is deleted first so that, after the insert, the read
            // below finds a single row for this user.
            ClsFunction.FunQry(false, "delete from Table_ImageBarcode where IdKarbar='" + ClsFunction.IdKarbar + "'");
            SqlCommand sqlCmd = new SqlCommand();
            // The insert uses Fensaro.set_data.con, while the read-back uses ClsFunction.con.
            // ExecuteNonQuery is called without opening the connection, so that connection must
            // already be open.
            sqlCmd.Connection = Fensaro.set_data.con;
            sqlCmd.CommandText = " insert into Table_ImageBarcode  (IdKarbar ,imgbarcod)values (@IdKarbar ,@imgbarcod)   ";
            sqlCmd.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            sqlCmd.Parameters.AddWithValue("@imgbarcod", bytes);
            // Any insert failure, including one caused by a closed connection, is swallowed. In
            // that case the earlier delete leaves no row, and the report prints without the image.
            try
            {
                sqlCmd.ExecuteNonQuery();
            }
            catch
            {
            }


            SqlDataAdapter ada111 = new SqlDataAdapter();
            // Both branches use ClsFunction.con, so the image is read from the local connection
            // whatever ParvaneInInternet is set to.
            if (ClsFunction.ParvaneInInternet)
                ada111.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
            else
                ada111.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
            ada111.SelectCommand.Parameters.AddWithValue("@IdKarbar", (object)ClsFunction.IdKarbar ?? "");
            ada111.Fill(set.Tables["Table_ImageBarcode"]);



            // The dataset is bound before the selection formula and parameters are set.
            r1.SetDataSource(set);
            calriro.rep_set.seting(r1);
            // The selection formula narrows the report to one permit. For example, a code_dy of "
            // 12 " and an Id of "5" give {H_Table_Parvane.code_dy}='12'  and
            // {H_Table_Parvane.id}=5.
            r1.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id;
            // The location names come from Classfrm. The remaining parameters come from
            // ClsFunction fields rather than from this method's string arguments, so those fields
            // must hold the current permit's values.
            r1.SetParameterValue("name_os", Classfrm.OstanName);
            r1.SetParameterValue("nameb", Classfrm.BakhshName);
            r1.SetParameterValue("namedy", Classfrm.DehyariName);
            r1.SetParameterValue("namesh", Classfrm.ShahrestanName);
            r1.SetParameterValue("noezamin", ClsFunction.s2);
            r1.SetParameterValue("noesagf", ClsFunction.s12);
            r1.SetParameterValue("Mehdas", ClsFunction.m2);
            r1.SetParameterValue("noeeskelet", ClsFunction.e12);
            r1.SetParameterValue("noenoma", ClsFunction.m12);
            r1.SetParameterValue("Generji", ClsFunction.g2);
            r1.SetParameterValue("nm1", ClsFunction.ss12);
            r1.SetParameterValue("nm2", ClsFunction.ss22);
            r1.SetParameterValue("noma", ClsFunction.noe2);
            r1.SetParameterValue("aeinname", ClsFunction.ch2);
            // com1 values 0, 1 and 2 each map to their own NoePrint label. Any other value leaves
            // NoePrint without a value set here.
            if (com1 == 0)
                r1.SetParameterValue("NoePrint", "نسخه دهیاری");
            if (com1 == 1)
                r1.SetParameterValue("NoePrint", "نسخه مالک");
            if (com1 == 2)
                r1.SetParameterValue("NoePrint", "نسخه بایگانی");
            // The viewer source is assigned before the print decision, so the viewer holds the
            // report on both paths.
            crystalReportViewer1.ReportSource = r1;
            // PrintToPrinter(1, false, 1, 1000) prints one uncollated copy of pages 1 through 1000
            // on A4, and the form is not shown.
            if (noeprint == "1")
            {
                r1.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4;
                r1.PrintToPrinter(1, false, 1, 1000);
            }
            else if (!this.Visible)
                ShowDialog();
        }
    }
}
