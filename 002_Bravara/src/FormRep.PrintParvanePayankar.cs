/*
 * Builds Crystal Reports documents for one record, picked by the trimmed ClsFunction.code_dy and
 * an Id, as partial methods of FormRep. PrintParvanePayankar and PrintParvanePayankar2 each fill a
 * DataSetParvane from seven H_Table_Parvane tables. They read through ClsFunction.ConEnternet when
 * ClsFunction.ParvaneInInternet is set and through ClsFunction.con otherwise, then bind the
 * dataset to a report, filter it to the record and pass four place names from Classfrm.
 * PrintParvanePayankar2 also renders a QR code to a temporary bitmap, stores its bytes in
 * Table_ImageBarcode under ClsFunction.IdKarbar and reads them back, and may add role rows from
 * amzakonadegan before printing or showing the form. The three short methods only set the chap
 * member and reset comboBox1's selection; comboBox1 is shown for the second report and hidden for
 * the first.
 */
using System;
using System.Data.SqlClient;
using System.Drawing;
using System.Windows.Forms;
using Fensaro;
using Miritor;
using set_data = Fensaro.set_data;
using CrystalDecisions.Windows.Forms;
using Janus.Windows.GridEX;
using ZXing;

namespace Bravara
{
    public partial class FormRep : Form
    {
        /// <summary>
        /// Shows the single-copy report modally. Id is sent as a SQL parameter, and it is also
        /// spliced unquoted into the record selection formula, so it must be text the formula reads
        /// as a number.
        /// </summary>
        public void PrintParvanePayankar(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2 ,string n3)
        {
            // The copy selector and its label are hidden because this report sets no NoePrint
            // value that a copy choice could drive.
            comboBox1.Visible = false;
            label1.Visible = false;
            Report.payankar doc = new Report.payankar();
            DataSetParvane ds = new DataSetParvane();
            var da = new System.Data.SqlClient.SqlDataAdapter();
            // Each of the seven queries picks its connection by the same flag. If
            // ParvaneInInternet changed between them, the tables could come from different
            // databases.
            if (ClsFunction.ParvaneInInternet)
                da.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.con);
            // code_dy is trimmed here and in the selection formula below, so the SQL filter and
            // the report filter match the same value.
            da.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da.SelectCommand.Parameters.AddWithValue("@id", Id);
            // A code_dy and id pair with no match leaves the table empty; Fill does not throw for
            // that.
            da.Fill(ds.Tables["H_Table_Parvane"]);

            var da1 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da1.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da1.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            da1.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da1.SelectCommand.Parameters.AddWithValue("@id", Id);
            da1.Fill(ds.Tables["H_Table_Parvane2"]);

            var da2 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da2.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da2.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            da2.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da2.SelectCommand.Parameters.AddWithValue("@id", Id);
            da2.Fill(ds.Tables["H_Table_Parvane3"]);
            var da3 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da3.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da3.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            da3.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da3.SelectCommand.Parameters.AddWithValue("@id", Id);
            da3.Fill(ds.Tables["H_Table_Parvane4"]);

            var da4 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da4.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da4.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            da4.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da4.SelectCommand.Parameters.AddWithValue("@id", Id);
            da4.Fill(ds.Tables["H_Table_Parvane5"]);
            var da6 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da6.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da6.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            da6.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da6.SelectCommand.Parameters.AddWithValue("@id", Id);
            da6.Fill(ds.Tables["H_Table_Parvane6"]);
            var da7 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da7.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da7.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            da7.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da7.SelectCommand.Parameters.AddWithValue("@id", Id);
            da7.Fill(ds.Tables["H_Table_Parvane7"]);
            // All seven tables are filled before the dataset is bound to the report.
            doc.SetDataSource(ds);
            calriro.rep_set.seting(doc);
            // Example: code_dy "0412 " and Id "57" give {H_Table_Parvane.code_dy}='0412'  and
            // {H_Table_Parvane.id}=57, which limits the report to that one record.
            doc.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() +
                                         "'  and {H_Table_Parvane.id}=" + Id;
            // The four names are read from Classfrm at this point, so they must already be set
            // when this method is called.
            doc.SetParameterValue("name_os", Classfrm.OstanName);
            doc.SetParameterValue("nameb", Classfrm.BakhshName);
            doc.SetParameterValue("namedy", Classfrm.DehyariName);
            doc.SetParameterValue("namesh", Classfrm.ShahrestanName);
            crystalReportViewer1.ReportSource = doc;
            // ShowDialog blocks until the user closes the form, so this method returns only after
            // the report has been viewed.
            ShowDialog();
        }
        /// <summary>
        /// Records this print choice in chap and moves comboBox1 back to its first entry. comboBox1
        /// must hold at least one item, or setting the index throws.
        /// </summary>
        public void PrintParvanePayankar3A(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1, string ch)
        {
             
            chap="PrintParvanePayankar3A";
            // Clearing SelectedItem first sets the index to -1. The assignment of 0 then always
            // counts as a change and raises SelectedIndexChanged, even when 0 was already
            // selected.
            comboBox1.SelectedItem = null;
            comboBox1.SelectedIndex = 0;
        }
        public void PrintParvanePayankar2A(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1, string ch)
        {

            // Same steps as the 3A variant, but with its own name stored in chap, so any handler
            // that runs on the index change can tell the two apart.
            chap = "PrintParvanePayankar2A";
            comboBox1.SelectedItem = null;
            comboBox1.SelectedIndex = 0;
        }
        public void PrintParvanePayankar2B(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1)
        {
            
            // Stores this variant's name before the index changes below, so handlers that run
            // during them see it.
            chap="PrintParvanePayankar2B";
            comboBox1.SelectedItem = null;
            // comboBox1 needs at least three items here. Each assignment changes the index and
            // raises SelectedIndexChanged, so attached handlers run three times, for indexes 0, 1
            // and 2 in that order.
            comboBox1.SelectedIndex = 0;
            comboBox1.SelectedIndex = 1;
            comboBox1.SelectedIndex = 2;

        }
    
        /// <summary>
        /// Builds the multi-copy report. com1 picks the copy label, and noeprint "1" sends the
        /// report straight to the printer instead of showing the form. The record must have a row
        /// in H_Table_Parvane7, because its first row is read later outside any try.
        /// </summary>
        public void PrintParvanePayankar2(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1, string ch,string noeprint)
        {
            comboBox1.Visible = true;
            label1.Visible = true;
            Report.payankaror doc = new Report.payankaror();
            DataSetParvane ds = new DataSetParvane();
            // H_Table_Parvane is filled through da7 and H_Table_Parvane7 through da11, so the
            // adapter names don't match the table numbers.
            var da = new System.Data.SqlClient.SqlDataAdapter();
            var da1 = new System.Data.SqlClient.SqlDataAdapter();
            var da2 = new System.Data.SqlClient.SqlDataAdapter();
            var da3 = new System.Data.SqlClient.SqlDataAdapter();
            var da4 = new System.Data.SqlClient.SqlDataAdapter();
            var da6 = new System.Data.SqlClient.SqlDataAdapter();
            var da7 = new System.Data.SqlClient.SqlDataAdapter();

            // Same connection choice as in PrintParvanePayankar. All seven H_Table_Parvane reads
            // in this method follow ParvaneInInternet.
            if (ClsFunction.ParvaneInInternet)
                da7.SelectCommand =
              new System.Data.SqlClient.SqlCommand(
                  "select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da7.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.con);
            da7.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da7.SelectCommand.Parameters.AddWithValue("@id", Id);
            da7.Fill(ds.Tables["H_Table_Parvane"]);

            if (ClsFunction.ParvaneInInternet)
                da1.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da1.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            da1.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da1.SelectCommand.Parameters.AddWithValue("@id", Id);
            da1.Fill(ds.Tables["H_Table_Parvane2"]);

            if (ClsFunction.ParvaneInInternet)
                da2.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da2.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            da2.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da2.SelectCommand.Parameters.AddWithValue("@id", Id);
            da2.Fill(ds.Tables["H_Table_Parvane3"]);

            if (ClsFunction.ParvaneInInternet)
                da3.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da3.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            da3.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da3.SelectCommand.Parameters.AddWithValue("@id", Id);
            da3.Fill(ds.Tables["H_Table_Parvane4"]);

            if (ClsFunction.ParvaneInInternet)
                da4.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da4.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            da4.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da4.SelectCommand.Parameters.AddWithValue("@id", Id);
            da4.Fill(ds.Tables["H_Table_Parvane5"]);
            if (ClsFunction.ParvaneInInternet)
                da6.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da6.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            da6.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da6.SelectCommand.Parameters.AddWithValue("@id", Id);
            da6.Fill(ds.Tables["H_Table_Parvane6"]);
            var da11 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da11.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                da11.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            da11.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da11.SelectCommand.Parameters.AddWithValue("@id", Id);
            da11.Fill(ds.Tables["H_Table_Parvane7"]);
#region barcode

            // Encodes a link carrying Noe=1, the trimmed code_dy and Id as a QR code. The bitmap
            // passes through a file on disk before its bytes are stored in the database.
            var bw = new BarcodeWriter();
            bw.Format = BarcodeFormat.QR_CODE;
            var br= bw.Write("http://203.0.113.25:810/FormJame/Frm_ReportPS.aspx?Noe=1&code_dy=" + ClsFunction.code_dy.Trim() + "&Id=" + Id);
            var im=new Bitmap(br);
            // Writes Temporary\a.bmp under the working directory. The Temporary folder must exist,
            // because this call is outside the try, and every call overwrites the same file.
            im.Save(System.IO.Path.Combine(System.IO.Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));
            byte[] imageData;
            // If reading the file back fails, the method returns before any report is bound or
            // shown, and the user is not told.
            try
            {
                imageData = System.IO.File.ReadAllBytes(System.IO.Directory.GetCurrentDirectory() + "\\Temporary\\a.bmp");
            }
            catch {
                return;
            }
            // Removes this user's earlier barcode row first, so the read-back at the end finds at
            // most the row inserted by this call.
            ClsFunction.FunQry(false, "delete from Table_ImageBarcode where IdKarbar='" + ClsFunction.IdKarbar + "'");
            var cmd = new System.Data.SqlClient.SqlCommand();
            // The insert always goes through set_data.con, and the read-back below reads the same
            // database.
            cmd.Connection = set_data.con;
            // The insert runs only inside the branch below. When that branch is skipped, the
            // delete above has already cleared the row, and the report gets no barcode image.
            cmd.CommandText = " insert into Table_ImageBarcode  (IdKarbar ,imgbarcod)values (@IdKarbar ,@imgbarcod)   ";
            cmd.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            cmd.Parameters.AddWithValue("@imgbarcod", imageData);
            
            try
            {
               
                // Runs the insert and the role lookups when the first H_Table_Parvane7 row has
                // Ersal true or code_dy does not start with "04". The | operator evaluates both
                // sides, so an empty table or a code_dy shorter than two characters throws here,
                // and the empty catch then skips the whole block. Example: Ersal false with
                // code_dy "0412" skips it; Ersal false with code_dy "1203" runs it.
                if (Convert.ToBoolean(ds.Tables["H_Table_Parvane7"].Rows[0]["Ersal"])|ClsFunction.code_dy.Substring(0,2)!="04")
                {
                    // The image is inserted before the role lookups. A lookup that fails later
                    // still leaves the barcode row in place for the read-back.
                    cmd.ExecuteNonQuery();
                    // Each of the six lookups takes one amzakonadegan row for a given role. The
                    // row's date_as to date_ta range must contain set_data.date_roze and its area
                    // codes must match; ORDER BY date_ta DESC keeps the row ending latest when
                    // ranges overlap. All six read through ClsFunction.con whatever
                    // ParvaneInInternet says.
                    var da5 = new System.Data.SqlClient.SqlDataAdapter();
                    da5.SelectCommand =
                        new System.Data.SqlClient.SqlCommand(
                            "select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'" + "سوم" +
                            "'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
                            " and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    // The ?? "" keeps every parameter value non-null; a null Value would leave the
                    // parameter unsent and the query would fail. A missing code therefore matches
                    // only rows whose column holds an empty string.
                    da5.SelectCommand.Parameters.AddWithValue("@date_roze", set_data.date_roze ?? "");
                    da5.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    da5.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    da5.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    da5.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    // The amzakonadegan code_dy column is compared with ClsFunction.code_dya here,
                    // not with the code_dy used for the H_Table_Parvane reads.
                    da5.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    // A role with no matching row leaves its table empty, and the report gets
                    // nothing for that role.
                    da5.Fill(ds.Tables["amzakonadeganDehyar"]);

                    var da8 = new System.Data.SqlClient.SqlDataAdapter();
                    da8.SelectCommand =
                        new System.Data.SqlClient.SqlCommand(
                            "select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'" + "ناظر فنی" +
                            "'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
                            " and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    da8.SelectCommand.Parameters.AddWithValue("@date_roze", set_data.date_roze ?? "");
                    da8.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    da8.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    da8.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    da8.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    da8.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    // Same query shape with a different role literal. Each result goes to its own
                    // table, so the report can place each role separately.
                    da8.Fill(ds.Tables["amzakonadeganNazer"]);

                    var da9 = new System.Data.SqlClient.SqlDataAdapter();
                    da9.SelectCommand =
                        new System.Data.SqlClient.SqlCommand(
                            "select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'" + "طراح معماری" +
                            "'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
                            " and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    da9.SelectCommand.Parameters.AddWithValue("@date_roze", set_data.date_roze ?? "");
                    da9.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    da9.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    da9.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    da9.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    da9.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    da9.Fill(ds.Tables["amzakonadeganMemari"]);

                    var da10 = new System.Data.SqlClient.SqlDataAdapter();
                    da10.SelectCommand =
                        new System.Data.SqlClient.SqlCommand(
                            "select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'" + "طراح سازه" +
                            "'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
                            " and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    da10.SelectCommand.Parameters.AddWithValue("@date_roze", set_data.date_roze ?? "");
                    da10.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    da10.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    da10.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    da10.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    da10.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    // A role table filled before a failure keeps its rows, because the catch below
                    // does not clear the dataset.
                    da10.Fill(ds.Tables["amzakonadeganTraraheSaze"]);
                    var da12 = new System.Data.SqlClient.SqlDataAdapter();
                    da12.SelectCommand =
                        new System.Data.SqlClient.SqlCommand(
                            "select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'" + "ناظر" +
                            "'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
                            " and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    da12.SelectCommand.Parameters.AddWithValue("@date_roze", set_data.date_roze ?? "");
                    da12.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    da12.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    da12.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    da12.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    da12.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    da12.Fill(ds.Tables["amzakonadeganNazer1"]);
                    var da13 = new System.Data.SqlClient.SqlDataAdapter();
                    da13.SelectCommand =
                        new System.Data.SqlClient.SqlCommand(
                            "select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'" + "دوم"
                            + "'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
                            " and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    da13.SelectCommand.Parameters.AddWithValue("@date_roze", set_data.date_roze ?? "");
                    da13.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    da13.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    da13.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    da13.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    da13.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    // All six lookups share one try, so an exception in any of them stops the ones
                    // after it without any message.
                    da13.Fill(ds.Tables["amzakonadeganMali"]);
                    
                }
            }
            catch
            {
            }
            // Reads the image inserted above into Table_ImageBarcode, so the report can bind it
            // through the dataset.
            var da14 = new System.Data.SqlClient.SqlDataAdapter();
            // Both branches use ClsFunction.con, so the barcode is read from that connection
            // whatever ParvaneInInternet says.
            if (ClsFunction.ParvaneInInternet)
                da14.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
            else
                da14.SelectCommand =
                    new System.Data.SqlClient.SqlCommand(
                        "select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
            da14.SelectCommand.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            // When the insert branch was skipped, this fills no rows for the user, because the
            // delete above already ran.
            da14.Fill(ds.Tables["Table_ImageBarcode"]);
            #endregion
            // Binding happens after the try, so the report gets the tables filled so far even when
            // the role lookups failed.
            doc.SetDataSource(ds);
            calriro.rep_set.seting(doc);
            // Same filter as in PrintParvanePayankar. It relies on Id being numeric text, because
            // the value is not quoted.
            doc.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id;
            doc.SetParameterValue("name_os", Classfrm.OstanName);
            doc.SetParameterValue("nameb", Classfrm.BakhshName);
            doc.SetParameterValue("namedy", Classfrm.DehyariName);
            doc.SetParameterValue("namesh", Classfrm.ShahrestanName);
            // Only com1 values 0, 1 and 2 set NoePrint. This method leaves it unset for any other
            // value.
            if(com1==0)
                doc.SetParameterValue("NoePrint", "نسخه دهیاری");
            if (com1 == 1)
                doc.SetParameterValue("NoePrint", "نسخه مالک");
            if (com1 == 2)
                doc.SetParameterValue("NoePrint", "نسخه بایگانی");
            // This is the reverse of the earlier condition, and the two cases match exactly.
            // Example: Ersal false with code_dy "0412" skips the lookups and replaces the Text2
            // title; Ersal true with the same code_dy runs the lookups and keeps the title. Unlike
            // the earlier check, this one is outside any try, so an empty H_Table_Parvane7 throws
            // here.
            if ( !Convert.ToBoolean(ds.Tables["H_Table_Parvane7"].Rows[0]["Ersal"]) & ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                // The report must contain a text object named Text2. Otherwise the as-cast yields
                // null and the next line throws.
                var textObject = doc.ReportDefinition.ReportObjects["Text2"] as CrystalDecisions.CrystalReports.Engine.TextObject;
                textObject.Text = "گواهی پایان کار ساختمانی(پیش نویس)";
            }
            // ReportSource is set on both paths, so the viewer holds this document even when it is
            // printed directly.
            crystalReportViewer1.ReportSource = doc;
            if (noeprint == "1")
            {
                // PrintToPrinter(1, false, 1, 1000) prints one uncollated copy of pages 1 to 1000.
                // On this path the form is never shown.
                doc.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4;
                doc.PrintToPrinter(1, false, 1, 1000);
            }
            else
            {
                // ShowDialog throws on a form that is already visible. In that case only the
                // viewer's ReportSource changes, and the open form shows the new document.
                if (!Visible)
                    ShowDialog();
            }
        }


    }
}
