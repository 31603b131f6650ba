/*
 * Builds and either prints or shows a building-permit report for the record picked by the shared
 * code_dy and the given Id. Seven H_Table_Parvane tables are filled into one DataSetParvane, each
 * from the internet connection or the local one depending on ClsFunction.ParvaneInInternet. For an
 * Id other than "0", it renders a QR code to a temporary bitmap and stores its bytes per user in
 * Table_ImageBarcode. When the record's Ersal flag is set or code_dy does not start with "04", it
 * also loads six signer rows; otherwise the report heading is marked as a draft. The dataset and
 * report parameters are then bound, and the report goes to the printer or to this form's viewer.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace Bravara
{
    public partial class FormRep : Form
    {
        /// <summary>
        /// Of the arguments, the body reads only Id, com1 and noeprint. Id "0" skips the barcode,
        /// signer and image steps, com1 picks the copy label, and noeprint "1" prints directly
        /// instead of showing the viewer.
        /// </summary>
        public void PrintParvane2(string Id, string s, string m, string e1, string s1, string m1, string g,
            string n1, string n2, string n3, int com1, string ch, string noeprint)
        {
            comboBox1.Visible = true;
            label1.Visible = true;

            // Every Fill below targets a DataTable by name in p, so each name must exist in
            // DataSetParvane; a missing name makes the indexer return null and Fill throw.
            Report.parvanehor t = new Report.parvanehor();
            DataSetParvane p = new DataSetParvane();
            // Adapters 10 to 60 get their commands only inside the signer branch further down, so
            // outside that branch they stay unused.
            System.Data.SqlClient.SqlDataAdapter SqlDataAdapter10 = new System.Data.SqlClient.SqlDataAdapter();
            System.Data.SqlClient.SqlDataAdapter SqlDataAdapter20 = new System.Data.SqlClient.SqlDataAdapter();
            System.Data.SqlClient.SqlDataAdapter SqlDataAdapter30 = new System.Data.SqlClient.SqlDataAdapter();
            System.Data.SqlClient.SqlDataAdapter SqlDataAdapter40 = new System.Data.SqlClient.SqlDataAdapter();
            System.Data.SqlClient.SqlDataAdapter SqlDataAdapter50 = new System.Data.SqlClient.SqlDataAdapter();
            System.Data.SqlClient.SqlDataAdapter SqlDataAdapter60 = new System.Data.SqlClient.SqlDataAdapter();
            System.Data.SqlClient.SqlDataAdapter SqlDataAdapter70 = new System.Data.SqlClient.SqlDataAdapter();


            // The same query text runs on either connection; only the target database changes with
            // the flag.
            if (ClsFunction.ParvaneInInternet)
                SqlDataAdapter70.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                SqlDataAdapter70.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            // Binds the trimmed code_dy and this Id, the key shared by all seven permit-table
            // queries.
            AddParvaneParameters(SqlDataAdapter70.SelectCommand, Id);

            // The first row of this table is read twice later through its Ersal column. If nothing
            // matches here, the final draft check throws because it is not inside a try.
            SqlDataAdapter70.Fill(p.Tables["H_Table_Parvane"]);

            System.Data.SqlClient.SqlDataAdapter SqlDataAdapter100 = new System.Data.SqlClient.SqlDataAdapter();
            // The same connection choice and key binding repeat for H_Table_Parvane2 through
            // H_Table_Parvane7, each filled into its own table.
            if (ClsFunction.ParvaneInInternet)
                SqlDataAdapter100.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                SqlDataAdapter100.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            AddParvaneParameters(SqlDataAdapter100.SelectCommand, Id);
            SqlDataAdapter100.Fill(p.Tables["H_Table_Parvane2"]);


            System.Data.SqlClient.SqlDataAdapter sqlda10 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                sqlda10.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                sqlda10.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            AddParvaneParameters(sqlda10.SelectCommand, Id);

            sqlda10.Fill(p.Tables["H_Table_Parvane3"]);



            System.Data.SqlClient.SqlDataAdapter sqlda100 = new System.Data.SqlClient.SqlDataAdapter();

            if (ClsFunction.ParvaneInInternet)
                sqlda100.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                sqlda100.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            AddParvaneParameters(sqlda100.SelectCommand, Id);

            sqlda100.Fill(p.Tables["H_Table_Parvane4"]);

            System.Data.SqlClient.SqlDataAdapter sqlda101 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                sqlda101.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                sqlda101.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            AddParvaneParameters(sqlda101.SelectCommand, Id);

            sqlda101.Fill(p.Tables["H_Table_Parvane5"]);

            System.Data.SqlClient.SqlDataAdapter sqlda102 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                sqlda102.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                sqlda102.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            AddParvaneParameters(sqlda102.SelectCommand, Id);

            sqlda102.Fill(p.Tables["H_Table_Parvane6"]);


            System.Data.SqlClient.SqlDataAdapter sqlda103 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                sqlda103.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                sqlda103.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            AddParvaneParameters(sqlda103.SelectCommand, Id);

            sqlda103.Fill(p.Tables["H_Table_Parvane7"]);

            // The writer produces a QR bitmap, which is later stored as raw bytes for the report
            // to show.
            ZXing.BarcodeWriter barcodeWriter = new ZXing.BarcodeWriter();

            barcodeWriter.Format = ZXing.BarcodeFormat.QR_CODE;


            // With Id "0", no image row is loaded, so the report is bound without
            // Table_ImageBarcode data.
            if (Id != "0")
            {
                // The encoded text is a query URL carrying Noe=0, the trimmed code_dy and this Id,
                // so the code points back to the same record.
                System.Drawing.Bitmap map = barcodeWriter.Write("http://203.0.113.25:810/FormJame/Frm_ReportPS.aspx?Noe=0&code_dy=" + ClsFunction.code_dy.Trim() + "&Id=" + Id);
                Bitmap JPGimage = new Bitmap(map);
                // Goes through a file under Temporary in the working directory; nothing here
                // creates that folder, so it must already exist.
                JPGimage.Save(System.IO.Path.Combine(System.IO.Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));

                byte[] pic;

                try
                {
                    // If the file cannot be read, the method returns at once, leaving nothing
                    // shown or printed.
                    pic = System.IO.File.ReadAllBytes(System.IO.Directory.GetCurrentDirectory() + @"\Temporary\" + "a.bmp");
                }
                catch
                {
                    return;
                }

                // This clears the previous barcode for this user first, so the read-back below
                // returns only one image per IdKarbar. This delete is sent through FunQry, the
                // insert through Fensaro.set_data.con and the read-back through con, all to the
                // same table.
                ClsFunction.FunQry(false, "delete from Table_ImageBarcode where IdKarbar='" + ClsFunction.IdKarbar + "'");


                // This insert runs only when the condition below holds. Otherwise the earlier
                // delete leaves this user with no image row.
                System.Data.SqlClient.SqlCommand cmd = new System.Data.SqlClient.SqlCommand();
                cmd.Connection = Fensaro.set_data.con;


                cmd.CommandText = " insert into Table_ImageBarcode " +
                  " (IdKarbar " +
                  ",imgbarcod)" +
                  "values " +
                  "(@IdKarbar " +
                  ",@imgbarcod)" +
                  "  ";

                cmd.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
                cmd.Parameters.AddWithValue("@imgbarcod", pic);




                try
                {
                    // Non-short-circuit | evaluates both sides. For example, with code_dy "0412"
                    // and Ersal false, both sides are false, so the insert and signer loads are
                    // skipped. Code_dy "0512" passes regardless of Ersal. A missing permit row or
                    // a code_dy shorter than two characters throws here and falls into the empty
                    // catch.
                    if (Convert.ToBoolean(p.Tables["H_Table_Parvane"].Rows[0]["Ersal"]) | ClsFunction.code_dy.Substring(0, 2) != "04")
                    {
                        cmd.ExecuteNonQuery();
                        // Each of the six signer queries differs only in the role literal and its
                        // target table. It keeps the one row whose validity range covers date_roze
                        // for this location, preferring the latest date_ta.
                        SqlDataAdapter10.SelectCommand = new System.Data.SqlClient.SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'سوم'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                        AddSignerParameters(SqlDataAdapter10.SelectCommand);
                        SqlDataAdapter10.Fill(p.Tables["amzakonadeganDehyar"]);
                        SqlDataAdapter20.SelectCommand = new System.Data.SqlClient.SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر فنی'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                        AddSignerParameters(SqlDataAdapter20.SelectCommand);
                        SqlDataAdapter20.Fill(p.Tables["amzakonadeganNazer"]);

                        SqlDataAdapter30.SelectCommand = new System.Data.SqlClient.SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح معماری'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                        AddSignerParameters(SqlDataAdapter30.SelectCommand);
                        SqlDataAdapter30.Fill(p.Tables["amzakonadeganMemari"]);
                        SqlDataAdapter40.SelectCommand = new System.Data.SqlClient.SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح سازه'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                        AddSignerParameters(SqlDataAdapter40.SelectCommand);
                        SqlDataAdapter40.Fill(p.Tables["amzakonadeganTraraheSaze"]);

                        SqlDataAdapter50.SelectCommand = new System.Data.SqlClient.SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                        AddSignerParameters(SqlDataAdapter50.SelectCommand);
                        SqlDataAdapter50.Fill(p.Tables["amzakonadeganNazer1"]);
                        SqlDataAdapter60.SelectCommand = new System.Data.SqlClient.SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'دوم'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                        AddSignerParameters(SqlDataAdapter60.SelectCommand);

                        // An exception at any step in this block is swallowed. The signer tables
                        // filled before it keep their rows, and the rest stay empty.
                        SqlDataAdapter60.Fill(p.Tables["amzakonadeganMali"]);

                    }
                }
                catch
                {

                }

                // Reads back this user's barcode rows from ClsFunction.con whichever flag is set.
                System.Data.SqlClient.SqlDataAdapter SqlDataAdapter190 = new System.Data.SqlClient.SqlDataAdapter();
                if (ClsFunction.ParvaneInInternet)
                    SqlDataAdapter190.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
                else
                    SqlDataAdapter190.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
                SqlDataAdapter190.SelectCommand.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
                SqlDataAdapter190.Fill(p.Tables["Table_ImageBarcode"]);
            }

            // The dataset is bound before the settings call and before the filter and parameter
            // values are applied.
            t.SetDataSource(p);
            calriro.rep_set.seting(t);
            // Id is inserted unquoted, so it must be numeric text. For example, code_dy "12" and
            // Id "5" give {H_Table_Parvane.code_dy}='12' and {H_Table_Parvane.id}=5.
            t.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id;

            // These values come from the shared Classfrm and ClsFunction fields, not from the
            // matching method arguments.
            t.SetParameterValue("name_os", Classfrm.OstanName);
            t.SetParameterValue("nameb", Classfrm.BakhshName);
            t.SetParameterValue("namedy", Classfrm.DehyariName);
            t.SetParameterValue("namesh", Classfrm.ShahrestanName);
            t.SetParameterValue("noezamin", ClsFunction.s2);
            t.SetParameterValue("noesagf", ClsFunction.s12);
            t.SetParameterValue("Mehdas", ClsFunction.m2);
            t.SetParameterValue("noeeskelet", ClsFunction.e12);
            t.SetParameterValue("noenoma", ClsFunction.m12);
            t.SetParameterValue("Generji", ClsFunction.g2);

            t.SetParameterValue("nm1", ClsFunction.ss12);
            t.SetParameterValue("nm2", ClsFunction.ss22);
            t.SetParameterValue("noma", ClsFunction.noe2);
            t.SetParameterValue("aeinname", ClsFunction.ch2);
            // Only 0, 1 and 2 set NoePrint; any other com1 leaves that parameter unset.
            if (com1 == 0)
                t.SetParameterValue("NoePrint", "نسخه دهیاری");
            if (com1 == 1)
                t.SetParameterValue("NoePrint", "نسخه مالک");
            if (com1 == 2)
                t.SetParameterValue("NoePrint", "نسخه بایگانی");



            // This is the negation of the signer condition above, now outside any try. When it
            // holds, the report object named Text2 gets the draft title, so the exceptions caught
            // earlier would propagate here.
            if (!(Convert.ToBoolean(p.Tables["H_Table_Parvane"].Rows[0]["Ersal"]) | ClsFunction.code_dy.Substring(0, 2) != "04"))
            {
                CrystalDecisions.CrystalReports.Engine.TextObject txtReceiver = t.ReportDefinition.ReportObjects["Text2"] as CrystalDecisions.CrystalReports.Engine.TextObject;
                txtReceiver.Text = "پروانه ساختمان(پیش نویس)";
            }


            crystalReportViewer1.ReportSource = t;

            // Direct printing uses A4, one uncollated copy, and pages 1 to 1000, and it never
            // shows the viewer. Otherwise ShowDialog is called only while the form is hidden,
            // because it throws on a form that is already visible.
            if (noeprint=="1")
                { 
                    t.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4;

                    t.PrintToPrinter(1, false, 1, 1000);
                }
                else
                {
                    if (!Visible)
                        ShowDialog();
                }

          
        }

        private static void AddParvaneParameters(System.Data.SqlClient.SqlCommand command, string id)
        {
            command.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            command.Parameters.AddWithValue("@Id", (object)id ?? DBNull.Value);
        }

        private static void AddSignerParameters(System.Data.SqlClient.SqlCommand command)
        {
            command.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze);
            command.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
            command.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
            command.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
            command.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
            command.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya);
        }
    }
}
