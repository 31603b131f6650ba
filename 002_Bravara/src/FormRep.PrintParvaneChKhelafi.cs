/*
 * Builds two Crystal Reports permit documents on this form and then shows or prints them. Both
 * methods fill a fresh DataSetParvane from seven H_Table_Parvane tables, keyed by the trimmed
 * ClsFunction.code_dy and the given Id. They read over ClsFunction.ConEnternet when
 * ClsFunction.ParvaneInInternet is set and over ClsFunction.con otherwise, then bind the set to
 * the report, narrow it with a record selection formula and pass the Classfrm location names as
 * parameters. PrintParvaneCH also renders a QR code, stores it per user in Table_ImageBarcode,
 * loads dated role holders from amzakonadegan and adds further parameters. All of this reads
 * static state in ClsFunction, Classfrm and Fensaro.set_data, which must be filled before either
 * method is called.
 */
using System;
using System.Drawing;
using System.Data.SqlClient;
using System.Windows.Forms;
using System.Web;
using System.IO;

using CrystalDecisions.CrystalReports.Engine;
using CrystalDecisions.Windows.Forms;
using Fensaro;
using Miritor;

namespace Bravara
{
    public partial class FormRep : Form
    {
        /// <summary>
        /// Loads one permit by Id into a pravane_Ch report. com1 picks the copy label and noeprint
        /// picks between direct printing and a modal preview. The barcode, the image table and the
        /// role tables are filled only when Id is not "0".
        /// </summary>
        public void PrintParvaneCH(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1, string ch, string noeprint)
        {
            this.comboBox1.Visible = false;
            this.label1.Visible = false;
            // A new report and a new DataSetParvane are created on each call, so no rows from an
            // earlier print carry over into this one.
            Bravara.Report.pravane_Ch crReport = new Bravara.Report.pravane_Ch();
            DataSetParvane myDS = new DataSetParvane();
            System.Data.SqlClient.SqlDataAdapter cmd6 = new System.Data.SqlClient.SqlDataAdapter();
            // The same connection choice is repeated for each of the seven permit tables, so all
            // of them come from one database for a given ParvaneInInternet setting.
            if (ClsFunction.ParvaneInInternet)
                cmd6.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                cmd6.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.con);
            // code_dy is trimmed so that a padded value still matches; the same trimmed value is
            // used again in the record selection formula further down.
            cmd6.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd6.SelectCommand.Parameters.AddWithValue("@id", Id);
            // The string passed to Tables[...] must name a table defined in DataSetParvane,
            // because the report binds to these tables by name.
            cmd6.Fill(myDS.Tables["H_Table_Parvane"]);
            System.Data.SqlClient.SqlDataAdapter cmd7 = new System.Data.SqlClient.SqlDataAdapter();
            // The next blocks repeat the pattern for H_Table_Parvane2 through H_Table_Parvane7. A
            // table with no matching row is simply left empty and the method goes on.
            if (ClsFunction.ParvaneInInternet)
                cmd7.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                cmd7.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            cmd7.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd7.SelectCommand.Parameters.AddWithValue("@id", Id);
            cmd7.Fill(myDS.Tables["H_Table_Parvane2"]);
            System.Data.SqlClient.SqlDataAdapter cmd8 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                cmd8.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                cmd8.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            cmd8.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd8.SelectCommand.Parameters.AddWithValue("@id", Id);
            cmd8.Fill(myDS.Tables["H_Table_Parvane3"]);
            System.Data.SqlClient.SqlDataAdapter cmd9 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                cmd9.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                cmd9.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            cmd9.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd9.SelectCommand.Parameters.AddWithValue("@id", Id);
            cmd9.Fill(myDS.Tables["H_Table_Parvane4"]);
            System.Data.SqlClient.SqlDataAdapter cmd10 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                cmd10.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                cmd10.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            cmd10.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd10.SelectCommand.Parameters.AddWithValue("@id", Id);
            cmd10.Fill(myDS.Tables["H_Table_Parvane5"]);
            System.Data.SqlClient.SqlDataAdapter cmd11 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                cmd11.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                cmd11.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            cmd11.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd11.SelectCommand.Parameters.AddWithValue("@id", Id);
            cmd11.Fill(myDS.Tables["H_Table_Parvane6"]);
            System.Data.SqlClient.SqlDataAdapter cmd12 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                cmd12.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else

                cmd12.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            cmd12.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd12.SelectCommand.Parameters.AddWithValue("@id", Id);

            cmd12.Fill(myDS.Tables["H_Table_Parvane7"]);

            // The writer is set to QR_CODE, and it is used only in the Id != "0" branch below.
            ZXing.BarcodeWriter barcodeWriter = new ZXing.BarcodeWriter { Format = ZXing.BarcodeFormat.QR_CODE };

            // With Id "0" the method skips the barcode, the image table and the role lookups, but
            // it still binds the report and reads Rows[0] of H_Table_Parvane further down.
            if (Id != "0")
            {

                // The encoded text is a fixed URL with Noe=0, the trimmed code_dy and the raw Id
                // appended as query values, so each permit gets its own code.
                System.Drawing.Bitmap bm = barcodeWriter.Write("http://203.0.113.10:810/FormJame/Frm_ReportPS.aspx?Noe=0&code_dy=" + ClsFunction.code_dy.Trim() + "&Id=" + Id);

                // The barcode bitmap is copied into a new Bitmap, and that copy is the one saved
                // to disk.
                Bitmap b = new Bitmap(bm); // referring to System.Drawing.BITMAP
                // The file goes to Temporary\a.bmp under the current directory and overwrites any
                // earlier file. This Save call is outside any try, so a missing Temporary folder
                // throws here.
                b.Save(System.IO.Path.Combine(Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));

                byte[] a;

                // The saved file is read back as bytes so it can be sent as a binary SQL
                // parameter.
                try
                {
                    a = System.IO.File.ReadAllBytes(Directory.GetCurrentDirectory() + "\\Temporary\\a.bmp");

                }
                catch
                {
                    // If the read fails, the method returns at once: no report is bound and no
                    // dialog is shown.
                    return;
                }



                // Removes this user's earlier image row first. That way the select on IdKarbar
                // below returns at most the row inserted on this call.
                ClsFunction.FunQry(false, "delete from Table_ImageBarcode where IdKarbar='" + ClsFunction.IdKarbar + "'");

                // The insert runs over Fensaro.set_data.con and is only executed inside the
                // condition below. When that condition is false, the user has no image row at all,
                // because the delete above already ran.
                System.Data.SqlClient.SqlCommand comand = new System.Data.SqlClient.SqlCommand();
                comand.Connection = Fensaro.set_data.con;
                comand.CommandText = " insert into Table_ImageBarcode  (IdKarbar ,imgbarcod)values (@IdKarbar ,@imgbarcod)   ";
                comand.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
                comand.Parameters.AddWithValue("@imgbarcod", a);
                // Any exception in this block is swallowed, including a missing H_Table_Parvane
                // row or a code_dy shorter than two characters. The insert and any role tables not
                // yet filled are then simply left out of the report.
                try
                {
                    // | is used instead of || here, so Rows[0] and Substring are evaluated in
                    // every case. Example: code_dy "0412…" with Ersal false skips everything, so
                    // the QR image is missing; code_dy "0512…" with Ersal false still runs the
                    // insert and the lookups.
                    if (Convert.ToBoolean(myDS.Tables["H_Table_Parvane"].Rows[0]["Ersal"]) | ClsFunction.code_dy.Substring(0, 2) != "04")
                    {
                        // The image is inserted first; if the insert throws, none of the six role
                        // lookups below are run.
                        comand.ExecuteNonQuery();

                        // Each of the six lookups takes the single amzakonadegan row for one role
                        // literal whose date_as..date_ta range contains
                        // Fensaro.set_data.date_roze. ORDER BY date_ta DESC makes the row whose
                        // range ends latest win when several ranges overlap.
                        SqlDataAdapter da1 = new SqlDataAdapter();
                        // These lookups always use ClsFunction.con, whatever ParvaneInInternet is
                        // set to, and they match on code_a, code_sh, code_b and code_da.
                        da1.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'سوم'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
                        da1.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze);
                        da1.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
                        da1.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
                        da1.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
                        da1.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
                        // The @code_dy parameter here is bound to ClsFunction.code_dya, not to
                        // code_dy. The same holds in all six lookups.
                        da1.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya);
                        // The report reads each role from its own table, so each role literal in a
                        // query must stay paired with the table it fills.
                        da1.Fill(myDS.Tables["amzakonadeganDehyar"]);



                        // Same date-range query as above, for a different role literal; the result
                        // goes into amzakonadeganNazer.
                        SqlDataAdapter da2 = new SqlDataAdapter();
                        da2.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر فنی'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
                        da2.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze);
                        da2.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
                        da2.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
                        da2.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
                        da2.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
                        da2.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya);
                        da2.Fill(myDS.Tables["amzakonadeganNazer"]);



                        SqlDataAdapter da3 = new SqlDataAdapter();

                        // The role literal here fills amzakonadeganMemari; the parameters are
                        // bound exactly as in the first lookup.
                        da3.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح معماری'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
                        da3.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze);
                        da3.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
                        da3.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
                        da3.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
                        da3.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
                        da3.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya);
                        da3.Fill(myDS.Tables["amzakonadeganMemari"]);

                        SqlDataAdapter da4 = new SqlDataAdapter();

                        // Fills amzakonadeganTraraheSaze; with no matching date range the table
                        // stays empty and the field stays blank on the report.
                        da4.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح سازه'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
                        da4.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze);
                        da4.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
                        da4.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
                        da4.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
                        da4.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
                        da4.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya);
                        da4.Fill(myDS.Tables["amzakonadeganTraraheSaze"]);

                        SqlDataAdapter da5 = new SqlDataAdapter();

                        // Fills amzakonadeganNazer1, a separate table from the amzakonadeganNazer
                        // lookup above, with a different role literal.
                        da5.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
                        da5.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze);
                        da5.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
                        da5.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
                        da5.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
                        da5.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
                        da5.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya);
                        da5.Fill(myDS.Tables["amzakonadeganNazer1"]);

                        SqlDataAdapter da6 = new SqlDataAdapter();
                        // This last lookup fills amzakonadeganMali. If any earlier Fill throws,
                        // this one is skipped by the catch.
                        da6.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'دوم'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
                        da6.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze);
                        da6.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
                        da6.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
                        da6.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
                        da6.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
                        da6.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya);

                        da6.Fill(myDS.Tables["amzakonadeganMali"]);
                    }
                }
                catch { }

                System.Data.SqlClient.SqlDataAdapter cmd13 = new System.Data.SqlClient.SqlDataAdapter();
                // The image is inserted over Fensaro.set_data.con and read back from the same
                // database, also when ParvaneInInternet is set.
                if (ClsFunction.ParvaneInInternet)
                    cmd13.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
                else
                    cmd13.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
                // The read-back keys only on IdKarbar, so it finds the row inserted above or
                // nothing, since the earlier delete cleared older rows.
                cmd13.SelectCommand.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);

                // This table stays empty when the insert was skipped, and the report then has no
                // QR image.
                cmd13.Fill(myDS.Tables["Table_ImageBarcode"]);
            }

            // The data source is set only after every Fill, so the report is bound to the complete
            // set.
            crReport.SetDataSource(myDS);
            // The report is passed to calriro.rep_set.seting before the selection formula and
            // parameters are applied.
            calriro.rep_set.seting(crReport);
            // Id is put in without quotes, so it must be numeric text. Example: code_dy "0412" and
            // Id "125" give {H_Table_Parvane.code_dy}='0412'  and {H_Table_Parvane.id}=125.
            crReport.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id;
            // The province, district, village and county names come from static Classfrm fields,
            // which must already be loaded.
            crReport.SetParameterValue("name_os", Classfrm.OstanName);
            crReport.SetParameterValue("nameb", Classfrm.BakhshName);
            crReport.SetParameterValue("namedy", Classfrm.DehyariName);
            crReport.SetParameterValue("namesh", Classfrm.ShahrestanName);

            // These ten parameters come from static ClsFunction fields that must be set before the
            // call.
            crReport.SetParameterValue("noezamin", ClsFunction.s2);
            crReport.SetParameterValue("noesagf", ClsFunction.s12);
            crReport.SetParameterValue("Mehdas", ClsFunction.m2);
            crReport.SetParameterValue("noeeskelet", ClsFunction.e12);
            crReport.SetParameterValue("noenoma", ClsFunction.m12);
            crReport.SetParameterValue("Generji", ClsFunction.g2);
            crReport.SetParameterValue("nm1", ClsFunction.ss12);
            crReport.SetParameterValue("nm2", ClsFunction.ss22);
            crReport.SetParameterValue("noma", ClsFunction.noe2);
            crReport.SetParameterValue("aeinname", ClsFunction.ch2);

            // com1 values 0, 1 and 2 each set a different NoePrint copy label; any other value
            // sets no NoePrint value here.
            if (com1 == 0)
                crReport.SetParameterValue("NoePrint", "نسخه دهیاری");
            if (com1 == 1)
                crReport.SetParameterValue("NoePrint", "نسخه مالک");
            if (com1 == 2)
                crReport.SetParameterValue("NoePrint", "نسخه بایگانی");

            // This is the negation of the condition above: Ersal false together with a code_dy
            // starting "04" gets a draft title in Text2. It runs outside the try, so a missing
            // H_Table_Parvane row throws here, even when Id is "0".
            if (!Convert.ToBoolean(myDS.Tables["H_Table_Parvane"].Rows[0]["Ersal"]) & ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                // Text2 must exist in the report as a TextObject; otherwise the cast yields null
                // and the next line throws.
                CrystalDecisions.CrystalReports.Engine.TextObject t3 = crReport.ReportDefinition.ReportObjects["Text2"] as CrystalDecisions.CrystalReports.Engine.TextObject;
                t3.Text = "پروانه ساختمان(پیش نویس)";

            }

            // The viewer gets the report in both modes, so it is already attached even when the
            // method prints directly.
            crystalReportViewer1.ReportSource = crReport;

            // noeprint "1" sends the report to the default printer without showing the form; every
            // other value goes to the preview branch.
            if (noeprint == "1")
            {
                crReport.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4;
                // Prints one copy on A4, not collated, for pages 1 through 1000, which covers the
                // whole report in practice.
                crReport.PrintToPrinter(1, false, 1, 1000);
            }
            else
            {
                // ShowDialog throws on a form that is already visible, so in that case the viewer
                // is only updated in place.
                if (!this.Visible)
                    ShowDialog();
            }
        }

        /// <summary>
        /// Loads one permit by Id into a khalafi report. It has no barcode, no role tables and no
        /// copy label, and it always opens the form modally.
        /// </summary>
        public void PrintParvaneKhelafi(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3)
        {
            this.comboBox1.Visible = false;
            this.label1.Visible = false;
            // The same seven permit tables are loaded as in PrintParvaneCH, but they are bound to
            // a different report class.
            Bravara.Report.khalafi crReport = new Bravara.Report.khalafi();
            DataSetParvane myDS = new DataSetParvane();
            System.Data.SqlClient.SqlDataAdapter cmd = new System.Data.SqlClient.SqlDataAdapter();
            // The connection choice and the trimmed code_dy key match PrintParvaneCH, so both
            // reports read the same rows for a given Id.
            if (ClsFunction.ParvaneInInternet)
                cmd.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                cmd.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.con);
            cmd.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd.SelectCommand.Parameters.AddWithValue("@id", Id);
            cmd.Fill(myDS.Tables["H_Table_Parvane"]);
            System.Data.SqlClient.SqlDataAdapter cmd1 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                cmd1.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                cmd1.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            cmd1.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd1.SelectCommand.Parameters.AddWithValue("@id", Id);
            cmd1.Fill(myDS.Tables["H_Table_Parvane2"]);
            System.Data.SqlClient.SqlDataAdapter cmd2 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                cmd2.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                cmd2.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            cmd2.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd2.SelectCommand.Parameters.AddWithValue("@id", Id);
            cmd2.Fill(myDS.Tables["H_Table_Parvane3"]);
            System.Data.SqlClient.SqlDataAdapter cmd3 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                cmd3.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                cmd3.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            cmd3.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd3.SelectCommand.Parameters.AddWithValue("@id", Id);
            cmd3.Fill(myDS.Tables["H_Table_Parvane4"]);
            System.Data.SqlClient.SqlDataAdapter cmd4 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                cmd4.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                cmd4.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            cmd4.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd4.SelectCommand.Parameters.AddWithValue("@id", Id);
            cmd4.Fill(myDS.Tables["H_Table_Parvane5"]);
            System.Data.SqlClient.SqlDataAdapter cmd5 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                cmd5.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                cmd5.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            cmd5.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd5.SelectCommand.Parameters.AddWithValue("@id", Id);
            cmd5.Fill(myDS.Tables["H_Table_Parvane6"]);
            System.Data.SqlClient.SqlDataAdapter cmd6 = new System.Data.SqlClient.SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                cmd6.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else

                cmd6.SelectCommand = new System.Data.SqlClient.SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            cmd6.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            cmd6.SelectCommand.Parameters.AddWithValue("@id", Id);

            cmd6.Fill(myDS.Tables["H_Table_Parvane7"]);

            // Binding happens after all seven fills, as in PrintParvaneCH.
            crReport.SetDataSource(myDS);
            calriro.rep_set.seting(crReport);
            // Same unquoted Id formula as in PrintParvaneCH, so Id must again be numeric text.
            crReport.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id;
            // Only the four location names are set here; the khalafi report gets none of the other
            // ClsFunction parameters.
            crReport.SetParameterValue("name_os", Classfrm.OstanName);
            crReport.SetParameterValue("nameb", Classfrm.BakhshName);
            crReport.SetParameterValue("namedy", Classfrm.DehyariName);
            crReport.SetParameterValue("namesh", Classfrm.ShahrestanName);
            crystalReportViewer1.ReportSource = crReport;
            // Unlike PrintParvaneCH, this does not check Visible, so calling it while the form is
            // already shown makes ShowDialog throw.
            ShowDialog();
        }
    }
}
