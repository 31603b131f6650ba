/*
 * Loads one permit, chosen by the trimmed ClsFunction.code_dy and the given Id, from seven
 * H_Table_Parvane tables into a DataSetParvane, and shows it in a Crystal report inside this form
 * as a modal dialog. It also writes a QR code image for the permit into Table_ImageBarcode, keyed
 * by the current IdKarbar. If the permit qualifies, it fills six single-row tables from
 * amzakonadegan that are valid on set_data.date_roze. Report parameters come from static fields on
 * ClsFunction and Classfrm, and com1 picks the copy label. The order of calls matters: the barcode
 * row must be inserted before da8 reads it back, and every table must be filled before
 * rep.SetDataSource.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.IO;
using System.Data.SqlClient;
using System.Drawing.Imaging;
using System.Drawing.Drawing2D;
using CrystalDecisions.CrystalReports.Engine;
using Janus.Windows.GridEX.EditControls;
using DevComponents.DotNetBar.SuperGrid;
using DevComponents.DotNetBar;
using DevComponents.DotNetBar.Editors;
using DevComponents.Editors.DateTimeAdv;
using CrystalDecisions.Windows.Forms;
using Fensaro;
using CrystalDecisions.Shared;
using System.Net.Mail;
using Miritor;
using set_data = Fensaro.set_data;
using ZXing;
namespace Bravara
{
    public partial class FormRep : Form
    {

        /// <summary>
        /// Reads the permit tables, creates the barcode, loads the signers, binds and parameterizes
        /// the report, then blocks in ShowDialog until the user closes the form. It returns early,
        /// with no report shown, only if the saved barcode file cannot be read back.
        /// </summary>
        public void parvanehTamdid1(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1, string ch, string noeprint)
        {
            // Both controls are hidden before the dialog opens, and nothing else in this method
            // reads them.
            comboBox1.Visible = false;
            label1.Visible = false;
            Bravara.Report.parvanehorTamdid rep = new Bravara.Report.parvanehorTamdid();
            // The typed dataset must already define every table name used below, because each Fill
            // is given ds.Tables[name] instead of creating a table.
            DataSetParvane ds = new DataSetParvane();

            SqlDataAdapter Da = new SqlDataAdapter();
            // All seven permit queries use the same switch: ConEnternet when ParvaneInInternet is
            // set, otherwise ClsFunction.con. Fill opens a closed connection itself and closes it
            // again afterwards.
            if (ClsFunction.ParvaneInInternet)
                Da.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                Da.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.con);
            // The trimmed code_dy is the same value that goes into the QR text and the selection
            // formula, so all three agree on the permit key.
            Da.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            Da.SelectCommand.Parameters.AddWithValue("@id", Id);
            // The dataset is new, so each table starts empty and holds only the rows for this
            // code_dy and Id.
            Da.Fill(ds.Tables["H_Table_Parvane"]);
            SqlDataAdapter DaTable2 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                DaTable2.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                DaTable2.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            DaTable2.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            DaTable2.SelectCommand.Parameters.AddWithValue("@id", Id);


            // Tables 2 to 7 are filled the same way, each filtered by the same two parameter
            // values.
            DaTable2.Fill(ds.Tables["H_Table_Parvane2"]);
            SqlDataAdapter DaTable3 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                DaTable3.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                DaTable3.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            DaTable3.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            DaTable3.SelectCommand.Parameters.AddWithValue("@id", Id);
            DaTable3.Fill(ds.Tables["H_Table_Parvane3"]);
            SqlDataAdapter DaTable4 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                DaTable4.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                DaTable4.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            DaTable4.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            DaTable4.SelectCommand.Parameters.AddWithValue("@id", Id);
            DaTable4.Fill(ds.Tables["H_Table_Parvane4"]);
            SqlDataAdapter DaTable5 = new SqlDataAdapter();

            if (ClsFunction.ParvaneInInternet)
                DaTable5.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                DaTable5.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            DaTable5.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            DaTable5.SelectCommand.Parameters.AddWithValue("@id", Id);
            // H_Table_Parvane5 is the table whose first row's Ersal flag decides later whether the
            // permit was sent. If this query returns no rows, Rows[0] in the signer block throws
            // and the catch skips the signers. The same Rows[0] read further down is skipped when
            // there is no row.
            DaTable5.Fill(ds.Tables["H_Table_Parvane5"]);
            SqlDataAdapter DaTable6 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                DaTable6.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                DaTable6.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            DaTable6.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            DaTable6.SelectCommand.Parameters.AddWithValue("@id", Id);


            // An empty result here is not checked. The table is simply left without rows for the
            // report.
            DaTable6.Fill(ds.Tables["H_Table_Parvane6"]);
            SqlDataAdapter DaTable7 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                DaTable7.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                DaTable7.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            DaTable7.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            DaTable7.SelectCommand.Parameters.AddWithValue("@id", Id);


            DaTable7.Fill(ds.Tables["H_Table_Parvane7"]);

            // The QR payload is a report URL that carries Noe=5, the trimmed code_dy and the Id.
            // For example, Id "125" gives a query string ending in "&Id=125".
            ZXing.BarcodeWriter barcodeWriter = new ZXing.BarcodeWriter();
            barcodeWriter.Format = ZXing.BarcodeFormat.QR_CODE;
            Bitmap bmp = (Bitmap)barcodeWriter.Write("http://203.0.113.10:810/FormJame/Frm_ReportPS.aspx?Noe=5&code_dy=" + ClsFunction.code_dy.Trim() + "&Id=" + Id);
            // The writer's bitmap is copied into a new Bitmap, and only the copy is saved.
            Bitmap newImage = new Bitmap((Image)bmp);
            // Save sits outside the try below, so a missing Temporary folder or a write error
            // propagates to the caller. Only the read-back failure is caught.
            newImage.Save(System.IO.Path.Combine(Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));
            byte[] byteBLOBData;
            try
            {
                // This reads the same path that was saved just above, built by concatenation
                // instead of Path.Combine.
                byteBLOBData = File.ReadAllBytes(Directory.GetCurrentDirectory() + "\\Temporary\\a.bmp");
            }
            catch
            {
                // If the image cannot be read, nothing further runs. The dialog is never shown and
                // no barcode row is written.
                return;
            }
            // Old barcode rows for this user are removed first, so da8 later finds at most the row
            // inserted below. If that insert is skipped, da8 finds none and the report gets no
            // barcode.
            ClsFunction.FunQry(false, "delete from Table_ImageBarcode where IdKarbar='" + ClsFunction.IdKarbar + "'");
            SqlCommand InsertComand = new SqlCommand();
            // The insert uses set_data.con, and da8 reads the same database, also when
            // ParvaneInInternet is set.
            InsertComand.Connection = set_data.con;
            InsertComand.CommandText = " insert into Table_ImageBarcode  (IdKarbar ,imgbarcod)" +
            "values (@IdKarbar ,@imgbarcod)   ";
            // The image bytes go in as a byte[] parameter. AddWithValue maps that to a binary SQL
            // type.
            InsertComand.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            InsertComand.Parameters.AddWithValue("@imgbarcod", byteBLOBData);
            // Any exception in this block is swallowed, whether from a missing Parvane5 row, a
            // code_dy shorter than two characters, a failed insert or a failed query. Tables
            // filled before the failure keep their rows, and the later ones stay empty.
            try
            {
                // Signers and barcode load when Ersal is true, or when code_dy does not start with
                // "04". For example, "04..." with Ersal false skips the block, while "05..." loads
                // regardless of Ersal. Because | evaluates both sides, Substring runs even when
                // Ersal is true.
                if (Convert.ToBoolean(ds.Tables["H_Table_Parvane5"].Rows[0]["Ersal"]) | ClsFunction.code_dy.Substring(0, 2) != "04")
                {
                    // ExecuteNonQuery does not open the connection the way Fill does, so
                    // set_data.con must already be open. Otherwise the catch skips the rest of
                    // this block.
                    InsertComand.ExecuteNonQuery();

                    SqlDataAdapter Da1 = new SqlDataAdapter();
                    // Each of the six queries keeps at most one amzakonadegan row: the one for a
                    // fixed role literal whose date_as..date_ta range contains date_roze and whose
                    // location codes match, latest date_ta first.
                    Da1.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze"
                        + " and  amzakonade=N'سوم'and code_a=@code_a"
                        + "  and code_sh=@code_sh"
                        + " and code_b=@code_b"
                        + " and code_da=@code_da"
                        + " and code_dy=@code_dya"
                        + " ORDER BY date_ta DESC", ClsFunction.con);
                    // The ?? "" replaces a null static with an empty string. A parameter left with
                    // a null value is rejected when SqlCommand executes.
                    Da1.SelectCommand.Parameters.AddWithValue("@date_roze", set_data.date_roze ?? "");
                    Da1.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    Da1.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    Da1.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    Da1.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    // The code_dy column is matched against ClsFunction.code_dya here, not against
                    // the trimmed code_dy used for the permit tables.
                    Da1.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    // These signer queries always run on ClsFunction.con, whatever
                    // ParvaneInInternet says.
                    Da1.Fill(ds.Tables["amzakonadeganDehyar"]);

                    SqlDataAdapter Da2 = new SqlDataAdapter();
                    Da2.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze"
                        + " and  amzakonade=N'ناظر فنی'and code_a=@code_a"
                        + "  and code_sh=@code_sh"
                        + " and code_b=@code_b"
                        + " and code_da=@code_da"
                        + " and code_dy=@code_dya"
                        + " ORDER BY date_ta DESC", ClsFunction.con);
                    Da2.SelectCommand.Parameters.AddWithValue("@date_roze", set_data.date_roze ?? "");
                    Da2.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    Da2.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    Da2.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    Da2.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    Da2.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    // The result lands in its own dataset table. Each role query fills a different
                    // named table, so no query's row overwrites another's.
                    Da2.Fill(ds.Tables["amzakonadeganNazer"]);

                    SqlDataAdapter Da3 = new SqlDataAdapter();
                    Da3.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze"
                        + " and  amzakonade=N'طراح معماری'and code_a=@code_a"
                        + "  and code_sh=@code_sh"
                        + " and code_b=@code_b"
                        + " and code_da=@code_da"
                        + " and code_dy=@code_dya"
                        + " ORDER BY date_ta DESC", ClsFunction.con);
                    Da3.SelectCommand.Parameters.AddWithValue("@date_roze", set_data.date_roze ?? "");
                    Da3.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    Da3.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    Da3.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    Da3.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    Da3.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    Da3.Fill(ds.Tables["amzakonadeganMemari"]);

                    SqlDataAdapter Da4 = new SqlDataAdapter();
                    Da4.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze"
                        + " and  amzakonade=N'طراح سازه'and code_a=@code_a"
                        + "  and code_sh=@code_sh"
                        + " and code_b=@code_b"
                        + " and code_da=@code_da"
                        + " and code_dy=@code_dya"
                        + " ORDER BY date_ta DESC", ClsFunction.con);
                    Da4.SelectCommand.Parameters.AddWithValue("@date_roze", set_data.date_roze ?? "");
                    Da4.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    Da4.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    Da4.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    Da4.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    Da4.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    // The dataset table name differs from the role literal in the query, so both
                    // must stay matched when either changes.
                    Da4.Fill(ds.Tables["amzakonadeganTraraheSaze"]);

                    SqlDataAdapter Da5 = new SqlDataAdapter();
                    Da5.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze"
                        + " and  amzakonade=N'ناظر'and code_a=@code_a"
                        + "  and code_sh=@code_sh"
                        + " and code_b=@code_b"
                        + " and code_da=@code_da"
                        + " and code_dy=@code_dya"
                        + " ORDER BY date_ta DESC", ClsFunction.con);
                    Da5.SelectCommand.Parameters.AddWithValue("@date_roze", set_data.date_roze ?? "");
                    Da5.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    Da5.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    Da5.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    Da5.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    Da5.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    Da5.Fill(ds.Tables["amzakonadeganNazer1"]);

                    SqlDataAdapter Da6 = new SqlDataAdapter();
                    Da6.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze"
                        + " and  amzakonade=N'دوم'and code_a=@code_a"
                        + "  and code_sh=@code_sh"
                        + " and code_b=@code_b"
                        + " and code_da=@code_da"
                        + " and code_dy=@code_dya"
                        + " ORDER BY date_ta DESC", ClsFunction.con);
                    Da6.SelectCommand.Parameters.AddWithValue("@date_roze", set_data.date_roze ?? "");
                    Da6.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
                    Da6.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
                    Da6.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
                    Da6.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
                    Da6.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
                    // This is the sixth and last role query. All six share identical parameters
                    // and differ only in the role literal and the target table.
                    Da6.Fill(ds.Tables["amzakonadeganMali"]);
                }
            }
            catch
            {

            }
            // Both branches build the same command on ClsFunction.con.
            SqlDataAdapter da8 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da8.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
            else
                da8.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
            // The cast to object lets ?? apply whatever type IdKarbar has, so a null becomes an
            // empty-string parameter.
            da8.SelectCommand.Parameters.AddWithValue("@IdKarbar", (object)ClsFunction.IdKarbar ?? "");

            da8.Fill(ds.Tables["Table_ImageBarcode"]);


            // The data source is set only after every Fill, so the report sees all rows loaded
            // above.
            rep.SetDataSource(ds);
            calriro.rep_set.seting(rep);

            // Id is inserted unquoted into the formula, so it must be numeric text. For example,
            // Id "125" gives {H_Table_Parvane.id}=125.
            rep.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id;
            // Each name here must match a parameter field defined in the parvanehorTamdid report.
            // The values are static fields set outside this method.
            rep.SetParameterValue("name_os", Classfrm.OstanName);
            rep.SetParameterValue("nameb", Classfrm.BakhshName);
            rep.SetParameterValue("namedy", Classfrm.DehyariName);
            rep.SetParameterValue("namesh", Classfrm.ShahrestanName);
            // These values come from the ClsFunction s2…ch2 statics, not from the method's string
            // arguments.
            rep.SetParameterValue("noezamin", ClsFunction.s2);
            rep.SetParameterValue("noesagf", ClsFunction.s12);
            rep.SetParameterValue("Mehdas", ClsFunction.m2);
            rep.SetParameterValue("noeeskelet", ClsFunction.e12);
            rep.SetParameterValue("noenoma", ClsFunction.m12);
            rep.SetParameterValue("Generji", ClsFunction.g2);
            rep.SetParameterValue("nm1", ClsFunction.ss12);
            rep.SetParameterValue("nm2", ClsFunction.ss22);
            rep.SetParameterValue("noma", ClsFunction.noe2);
            rep.SetParameterValue("aeinname", ClsFunction.ch2);

            // com1 picks one of three copy labels for NoePrint (0, 1 or 2). Any other value leaves
            // NoePrint unset.
            if (com1 == 0)
            {
                rep.SetParameterValue("NoePrint", "نسخه دهیاری");
            }
            if (com1 == 1)
            {
                rep.SetParameterValue("NoePrint", "نسخه مالک");

            }
            if (com1 == 2)
            {
                rep.SetParameterValue("NoePrint", "نسخه بایگانی");
            }
            // The exact inverse of the condition that loaded the signers and barcode. Only unsent
            // permits with the "04" prefix get the draft title, so a draft never shows officials
            // or a QR code. Here & is non-short-circuit, and the title is left as is when Parvane5
            // returned no row.
            if (ds.Tables["H_Table_Parvane5"].Rows.Count > 0 && !Convert.ToBoolean(ds.Tables["H_Table_Parvane5"].Rows[0]["Ersal"]) & ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                // Text2 must exist in the report layout as a text object. Otherwise the as-cast
                // gives null and the next line throws.
                var txt1 = rep.ReportDefinition.ReportObjects["Text2"] as TextObject;
                txt1.Text = "گواهی تمدید پروانه(پیش نویس)";
            }

            // The viewer is handed the report after all data, formula and parameters are set.
            crystalReportViewer1.ReportSource = rep;
            // ShowDialog is modal, so this method returns only after the user closes the form.
            this.ShowDialog();
        }



    }
}
