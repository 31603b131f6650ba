/*
 * Prints two Crystal Reports on this form: a permit-renewal certificate for one record, and a
 * summary of the rows ticked in another form's grid. parvanehTamdid2_1 fills seven permit tables
 * from the online or local connection and builds a QR code image. It stores that image in
 * Table_ImageBarcode under the current user and reads it back into the report data. When the
 * record has been sent or code_dy does not start with "04", it also loads the signatories.
 * PrintParvaneFardiFishKoli copies the checked grid rows into a DataSet1 table. Each method ends
 * in a blocking ShowDialog.
 */
using System;
using System.Windows.Forms;
using CrystalDecisions.CrystalReports.Engine;
using System.Data.SqlClient;
using ZXing;
using System.Drawing;
using ZXing.QrCode;
using System.IO;
using BarcodeLib;
namespace Bravara
{
    public partial class FormRep : Form
    {
        #region Function
        /// <summary>
        /// Only Id and com1 among the arguments are read here; the report parameters come from
        /// ClsFunction static fields instead. The combo box and label are hidden because this
        /// report needs no selection.
        /// </summary>
        public void parvanehTamdid2_1(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1, string ch,string noeprint)
        {
            this.comboBox1.Visible = false;
            this.label1.Visible = false;
            Report.parvanehorTamdidTF r1 = new Report.parvanehorTamdidTF();
            DataSetParvane ds = new DataSetParvane();
            SqlDataAdapter Da = new SqlDataAdapter();
          

            // ParvaneInInternet picks the connection for all seven permit queries, so every permit
            // table comes from the same database.
            if (ClsFunction.ParvaneInInternet)
            {
                Da.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            }
            else
            {
                Da.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            }
            Da.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            Da.SelectCommand.Parameters.AddWithValue("@Id", Id);
            // Fill targets a table already defined in the DataSetParvane schema, and the report
            // binds to that table by name.
            Da.Fill(ds.Tables["H_Table_Parvane"]);

            // The next six blocks repeat the same query for H_Table_Parvane2 through
            // H_Table_Parvane7, each filtered by the same code_dy and Id.
            SqlDataAdapter Da7 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                Da7.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            }
            else
            {
                Da7.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            }
            Da7.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            Da7.SelectCommand.Parameters.AddWithValue("@Id", Id);
            Da7.Fill(ds.Tables["H_Table_Parvane2"]);

            SqlDataAdapter Da8 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                Da8.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            }
            else
            {
                Da8.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            }
            Da8.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            Da8.SelectCommand.Parameters.AddWithValue("@Id", Id);
            Da8.Fill(ds.Tables["H_Table_Parvane3"]);

            SqlDataAdapter Da9 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                Da9.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            }
            else
            {
                Da9.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            }
            Da9.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            Da9.SelectCommand.Parameters.AddWithValue("@Id", Id);
            Da9.Fill(ds.Tables["H_Table_Parvane4"]);

            SqlDataAdapter Da10 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                Da10.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            }
            else
            {
                Da10.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            }
            Da10.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            Da10.SelectCommand.Parameters.AddWithValue("@Id", Id);
            Da10.Fill(ds.Tables["H_Table_Parvane5"]);

            SqlDataAdapter Da11 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                Da11.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            }
            else
            {
                Da11.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            }
            Da11.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            Da11.SelectCommand.Parameters.AddWithValue("@Id", Id);
            Da11.Fill(ds.Tables["H_Table_Parvane6"]);

            SqlDataAdapter Da12 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
            {
                Da12.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            }
            else
            {
                Da12.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            }
            Da12.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            Da12.SelectCommand.Parameters.AddWithValue("@Id", Id);
            Da12.Fill(ds.Tables["H_Table_Parvane7"]);


            // The QR payload is a fixed link with code_dy and Id appended, so the printed code
            // points to this exact record.
            var QrCodeWriter = new BarcodeWriter();
            QrCodeWriter.Format = BarcodeFormat.QR_CODE;
            var image = QrCodeWriter.Write("http://203.0.113.25:810/FormJame/Frm_ReportPS.aspx?Noe=8&code_dy=" + ClsFunction.code_dy.Trim() + "&Id=" + Id + "");
            Bitmap qrcode = new Bitmap(image);
            // Save is outside the try below, so it throws if the Temporary folder under the
            // current directory is missing; the path is shared, so each call overwrites the
            // previous a.bmp.
            qrcode.Save(System.IO.Path.Combine(Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));
            byte[] file;
            try
            {
                // If the file cannot be read back, the method returns before the report is shown.
                file = File.ReadAllBytes(Directory.GetCurrentDirectory() + "\\Temporary\\a.bmp");
            }
            catch
            {
                return;
            }
            // Clears this user's earlier image, so the select by IdKarbar further down returns
            // only the image inserted below.
            ClsFunction.FunQry(false, "delete from Table_ImageBarcode where IdKarbar='" + ClsFunction.IdKarbar + "'");
            SqlCommand cmd = new SqlCommand();
            // ExecuteNonQuery does not open the connection, so Fensaro.set_data.con must already
            // be open when this runs.
            cmd.Connection = Fensaro.set_data.con;
            cmd.CommandText = " insert into Table_ImageBarcode  (IdKarbar ,imgbarcod)values (@IdKarbar ,@imgbarcod)   ";

            cmd.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            cmd.Parameters.AddWithValue("@imgbarcod", file);

            try

            {
                // The single `|` evaluates both sides, so Rows[0] is read even when code_dy does
                // not start with "04". An empty H_Table_Parvane5, or a code_dy shorter than two
                // characters, throws into the empty catch, which skips the insert and all
                // signatory queries. Example: code_dy "0412" with Ersal false skips this block,
                // while "0512" enters it whatever Ersal holds.
                if ((Convert.ToBoolean(ds.Tables["H_Table_Parvane5"].Rows[0]["Ersal"]) | ClsFunction.code_dy.Substring(0, 2) != "04"))
                {
                    // The insert runs only inside this branch. When the branch is skipped, the
                    // earlier delete leaves no image row for the user, and the report gets an
                    // empty Table_ImageBarcode.
                    cmd.ExecuteNonQuery();
                    SqlDataAdapter Da13 = new SqlDataAdapter();
                    // Each of the six queries differs only in the amzakonade role text and the
                    // target table. It keeps rows whose date_as..date_ta range covers date_roze,
                    // and top(1) with ORDER BY date_ta DESC picks the one whose period ends last.
                    // They always use ClsFunction.con, whatever ParvaneInInternet holds.
                    Da13.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'سوم'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
                    AddSignatoryParameters(Da13.SelectCommand);
                    Da13.Fill(ds.Tables["amzakonadeganDehyar"]);

                    SqlDataAdapter Da14 = new SqlDataAdapter();
                    Da14.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر فنی'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
                    AddSignatoryParameters(Da14.SelectCommand);
                    Da14.Fill(ds.Tables["amzakonadeganNazer"]);

                    SqlDataAdapter Da15 = new SqlDataAdapter();
                    Da15.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح معماری'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
                    AddSignatoryParameters(Da15.SelectCommand);
                    Da15.Fill(ds.Tables["amzakonadeganMemari"]);

                    SqlDataAdapter Da16 = new SqlDataAdapter();
                    Da16.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح سازه'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
                    AddSignatoryParameters(Da16.SelectCommand);
                    Da16.Fill(ds.Tables["amzakonadeganTraraheSaze"]);

                    SqlDataAdapter Da17 = new SqlDataAdapter();
                    Da17.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
                    AddSignatoryParameters(Da17.SelectCommand);
                    Da17.Fill(ds.Tables["amzakonadeganNazer1"]);

                    SqlDataAdapter Da18 = new SqlDataAdapter();
                    Da18.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'دوم'and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ORDER BY date_ta DESC", ClsFunction.con);
                    AddSignatoryParameters(Da18.SelectCommand);
                    Da18.Fill(ds.Tables["amzakonadeganMali"]);
                }
            }
            catch { }
            // The image is read back from the database it was written to through
            // Fensaro.set_data.con, also when ParvaneInInternet is set.
            SqlDataAdapter Da6666 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                Da6666.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
            else
                Da6666.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
            // IdKarbar is bound as a string here but as its own type in the insert; SQL Server
            // converts the value for the comparison.
            Da6666.SelectCommand.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar.ToString());

            Da6666.Fill(ds.Tables["Table_ImageBarcode"]);
            // The data source is set only after every table is filled. A table left empty by a
            // skipped branch makes the report print those sections blank.
            r1.SetDataSource(ds);
            calriro.rep_set.seting(r1);
            // Id is placed unquoted into the formula, so it must be numeric text. Example: code_dy
            // "0412" and Id "57" give {H_Table_Parvane.code_dy}='0412' and
            // {H_Table_Parvane.id}=57.
            r1.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id + "";
            r1.SetParameterValue("name_os", Bravara.Classfrm.OstanName);
            r1.SetParameterValue("nameb", Classfrm.BakhshName);
            r1.SetParameterValue("namedy", Classfrm.DehyariName);
            r1.SetParameterValue("namesh", Bravara.Classfrm.ShahrestanName);
            // These ten values are read from ClsFunction fields, so they must be set before this
            // method is called or the report prints stale or default text.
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

            // com1 0, 1 and 2 choose one of three copy labels. Any other value leaves NoePrint
            // unset.
            if (com1 == 0)
                r1.SetParameterValue("NoePrint", "نسخه دهیاری");

            if (com1 == 1)
                r1.SetParameterValue("NoePrint", "نسخه مالک");

            if (com1 == 2)
                r1.SetParameterValue("NoePrint", "نسخه بایگانی");
            // This is the exact negation of the branch above, using non-short-circuit `&`. It is
            // outside any try, so an empty H_Table_Parvane5 throws here before the viewer is
            // shown.
            if (!Convert.ToBoolean(ds.Tables["H_Table_Parvane5"].Rows[0]["Ersal"]) & ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                // The as-cast gives null if the report has no TextObject named Text2, and the next
                // line would then throw.
                TextObject t1 = r1.ReportDefinition.ReportObjects["Text2"] as TextObject;
                t1.Text = "گواهی تمدید پروانه(پیش نویس)";
            }
            crystalReportViewer1.ReportSource = r1;


            // ShowDialog blocks the caller until the user closes the viewer.
            this.ShowDialog();
        }

        private static void AddSignatoryParameters(SqlCommand command)
        {
            command.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze);
            command.Parameters.AddWithValue("@code_a", ClsFunction.code_a);
            command.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh);
            command.Parameters.AddWithValue("@code_b", ClsFunction.code_b);
            command.Parameters.AddWithValue("@code_da", ClsFunction.code_da);
            command.Parameters.AddWithValue("@code_dy", ClsFunction.code_dya);
        }
        #endregion

        public void PrintParvaneFardiFishKoli()
        {
            this.comboBox1.Visible = false;
            this.label1.Visible = false;
            // No database is queried; the report is fed only from the grid of
            // SFrm_AR_PrintAvarezKol.
            Report.GozareshFishkoli r1 = new Report.GozareshFishkoli();
            DataSet1 ds = new DataSet1();
            // The loop runs over every grid row, and only rows whose cell 8 converts to true are
            // copied. Convert.ToBoolean turns a null value into false, so such rows are skipped.
            for (int i = 0; i < Classfrm.SFrm_AR_PrintAvarezKol.Dg.RowCount; i++)
            {
                if (Convert.ToBoolean(Classfrm.SFrm_AR_PrintAvarezKol.Dg.GetRow(i).Cells[8].Value))
                {
                    // Cells 0 to 7 are trimmed and added by position, so their order must match
                    // the column order of PrintAvarezKoli. A null cell value throws at ToString.
                    ds.Tables["PrintAvarezKoli"].Rows.Add(Classfrm.SFrm_AR_PrintAvarezKol.Dg.GetRow(i).Cells[0].Value.ToString().Trim(), Classfrm.SFrm_AR_PrintAvarezKol.Dg.GetRow(i).Cells[1].Value.ToString().Trim(), Classfrm.SFrm_AR_PrintAvarezKol.Dg.GetRow(i).Cells[2].Value.ToString().Trim(), Classfrm.SFrm_AR_PrintAvarezKol.Dg.GetRow(i).Cells[3].Value.ToString().Trim(), Classfrm.SFrm_AR_PrintAvarezKol.Dg.GetRow(i).Cells[4].Value.ToString().Trim(), Classfrm.SFrm_AR_PrintAvarezKol.Dg.GetRow(i).Cells[5].Value.ToString().Trim(), Classfrm.SFrm_AR_PrintAvarezKol.Dg.GetRow(i).Cells[6].Value.ToString().Trim(), Classfrm.SFrm_AR_PrintAvarezKol.Dg.GetRow(i).Cells[7].Value.ToString().Trim());
                }
            }

            r1.SetDataSource(ds);
            calriro.rep_set.seting(r1);

            r1.SetParameterValue("Ostan", Bravara.Classfrm.OstanName);
            r1.SetParameterValue("Bakhsh", Classfrm.BakhshName);
            r1.SetParameterValue("name_dy", Classfrm.DehyariName);
            r1.SetParameterValue("Sharestan", Bravara.Classfrm.ShahrestanName);
            // The report date comes from Fensaro.set_data.date_roze, the same date the signatory
            // queries filter on.
            r1.SetParameterValue("dateroze", Fensaro.set_data.date_roze);
            crystalReportViewer1.ReportSource = r1;


            this.ShowDialog();
        }
    }
}
