/*
 * Builds Crystal Reports and shows each one modally in this form: a permit certificate, two
 * layouts of an invitation letter, and a meeting-minutes report. Every method hides comboBox1 and
 * label1 before showing its report. The permit and minutes methods run parameterized SELECTs
 * filtered by the trimmed ClsFunction.code_dy and the given Id. They fill a typed data set over
 * ClsFunction.ConEnternet or ClsFunction.con, depending on ClsFunction.ParvaneInInternet. Each
 * report then gets its data source, calriro.rep_set.seting, a record selection formula and
 * location-name parameters before ShowDialog. For the permit, a QR image passes through a
 * temporary file and the Table_ImageBarcode row keyed by ClsFunction.IdKarbar before it is read
 * back into the data set.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Data.SqlClient;

namespace Bravara
{
    public partial class FormRep : Form
    {
        
        /// <summary>
        /// Loads one permit, identified by code_dy and Id, from H_Table_Parvane through
        /// H_Table_Parvane7, then adds a QR image and, when allowed, the signatory rows. The report
        /// title is switched to a draft wording when the same condition that blocks the signatories
        /// holds.
        /// </summary>
        public void PrintParvaneKhelafi2(string Id,string s, string m, string e1, string s1, string m1,string g ,string n1, string n2, string n3)
        {
            comboBox1.Visible = false;
            label1.Visible = false;
            Bravara.Report.khalafior khalafiorReport = new Bravara.Report.khalafior();
            DataSetParvane ds = new DataSetParvane();
            SqlDataAdapter da1 = new SqlDataAdapter();
            SqlDataAdapter dam = new SqlDataAdapter();
            SqlDataAdapter da3 = new SqlDataAdapter();
            SqlDataAdapter da4 = new SqlDataAdapter();
            SqlDataAdapter da5 = new SqlDataAdapter();
            SqlDataAdapter da6 = new SqlDataAdapter();
            SqlDataAdapter da7 = new SqlDataAdapter();

            // One adapter for each of the six extra permit tables, from H_Table_Parvane2 through
            // H_Table_Parvane7, all filtered the same way as H_Table_Parvane.
            SqlDataAdapter da8, da9, da10, da11, da12, da13;
            // Both branches run identical SQL; only the connection differs, so the permit tables
            // must exist on both databases.
            if (ClsFunction.ParvaneInInternet)
                da1.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da1.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            // The code is trimmed so surrounding whitespace in the shared ClsFunction.code_dy does
            // not stop the equality match.
            da1.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da1.SelectCommand.Parameters.AddWithValue("@Id", Id);

            // Table names must match DataSetParvane's tables, because the indexer returns null for
            // an unknown name and Fill then has no table to load.
            da1.Fill(ds.Tables["H_Table_Parvane"]);


            da8 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da8.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da8.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            da8.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da8.SelectCommand.Parameters.AddWithValue("@Id", Id);
            da8.Fill(ds.Tables["H_Table_Parvane2"]);
            da9 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da9.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da9.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            da9.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da9.SelectCommand.Parameters.AddWithValue("@Id", Id);
            da9.Fill(ds.Tables["H_Table_Parvane3"]);
            da10 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da10.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da10.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            da10.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da10.SelectCommand.Parameters.AddWithValue("@Id", Id);
            da10.Fill(ds.Tables["H_Table_Parvane4"]);
            da11 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da11.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da11.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            da11.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da11.SelectCommand.Parameters.AddWithValue("@Id", Id);
            da11.Fill(ds.Tables["H_Table_Parvane5"]);
            da12 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da12.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da12.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            da12.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da12.SelectCommand.Parameters.AddWithValue("@Id", Id);
            // H_Table_Parvane6 supplies the Ersal flag read later at Rows[0]. If no row matches
            // this Id, the read at 118 fails inside the try. The read at 171 sits outside any try,
            // so the exception leaves the method there.
            da12.Fill(ds.Tables["H_Table_Parvane6"]);
            da13 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da13.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@Id ", ClsFunction.ConEnternet);
            else
                da13.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@Id ", ClsFunction.con);
            da13.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da13.SelectCommand.Parameters.AddWithValue("@Id", Id);
            da13.Fill(ds.Tables["H_Table_Parvane7"]);

            // ZXing encodes the text below as a QR code bitmap.
            ZXing.BarcodeWriter writer = new ZXing.BarcodeWriter() { Format = ZXing.BarcodeFormat.QR_CODE, };
            // The encoded text carries the trimmed code_dy and the Id as query-string values, so
            // the QR image is specific to this permit.
            var bitmap = writer.Write("http://203.0.113.25:810/FormJame/Frm_ReportPS.aspx?Noe=3&code_dy=" + ClsFunction.code_dy.Trim() + "&Id=" + Id);
            System.Drawing.Bitmap drawBitmap = new System.Drawing.Bitmap(bitmap);
            // The image is saved to a.bmp in a Temporary folder under the current directory. That
            // folder must already exist, since this save is not inside a try.
            drawBitmap.Save(System.IO.Path.Combine(System.IO.Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));

            byte[] image;
            try
            {
                // The file just written is read back as bytes for the database insert. It is the
                // same location as the save above, built with backslashes instead of Path.Combine.
                image = System.IO.File.ReadAllBytes(System.IO.Directory.GetCurrentDirectory() + "\\Temporary\\" + "a.bmp");
            }
            catch (Exception e2)
            {

                // If the read fails, the method returns before any report is shown, and the user
                // sees nothing.
                return;
            }

            // Removes the current user's earlier barcode rows so the read-back at 161 sees only
            // the image inserted below, when that insert runs.
            ClsFunction.FunQry(false, "delete from Table_ImageBarcode where IdKarbar='" +
              ClsFunction.IdKarbar + "'");
               

            SqlCommand Quary2 = new SqlCommand();
            // The insert goes through Fensaro.set_data.con, and the read-back further down uses
            // the same database, whatever ParvaneInInternet says.
            Quary2.Connection = Fensaro.set_data.con;
            // Stores the QR bytes against the current IdKarbar so the report can pull the image
            // from Table_ImageBarcode.
            Quary2.CommandText = " insert into Table_ImageBarcode  " +
               "(IdKarbar ,imgbarcod)" + "values" +
                " (@IdKarbar ,@imgbarcod)   ";
            Quary2.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            Quary2.Parameters.AddWithValue("@imgbarcod", image);
            try
            {
                // The branch runs when Ersal is true or code_dy does not start with "04". Example:
                // code_dy "0412" with Ersal false skips the branch, while "0512" enters it
                // whatever Ersal is. The non-short-circuit | evaluates both sides, and a code_dy
                // shorter than two characters makes Substring throw into the empty catch.
                if (Convert.ToBoolean(ds.Tables["H_Table_Parvane6"].Rows[0]["Ersal"]) | ClsFunction.code_dy.Substring(0,2)!="04")
                {
                    // The insert happens only inside this branch. When the branch is skipped, the
                    // delete above has already left this user with no barcode row, so the report
                    // gets no image.
                    Quary2.ExecuteNonQuery();
                    // Each signatory query takes at most one amzakonadegan row whose
                    // date_as..date_ta range covers date_roze, matching one role label and the
                    // five location codes. Ordering by date_ta descending makes the row ending
                    // latest win. These queries always use ClsFunction.con.
                    dam.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze " +
                                "and date_ta>=@date_roze and  amzakonade=N'سوم'and code_a=@code_a " +
                                " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(dam.SelectCommand);
                    // Each role fills its own table. The six queries differ only in the role
                    // literal and the target table, so a new role needs both added together.
                    dam.Fill(ds.Tables["amzakonadeganDehyar"]);
                    da3.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze " +
                 "and date_ta>=@date_roze and  amzakonade=N'ناظر فنی'and code_a=@code_a " +
                 " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da3.SelectCommand);
                    da3.Fill(ds.Tables["amzakonadeganNazer"]);
                    da4.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze " +
                 "and date_ta>=@date_roze and  amzakonade=N'طراح معماری'and code_a=@code_a " +
                 " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da4.SelectCommand);
                    da4.Fill(ds.Tables["amzakonadeganMemari"]);
                    da5.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze " +
                 "and date_ta>=@date_roze and  amzakonade=N'طراح سازه'and code_a=@code_a " +
                 " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da5.SelectCommand);
                    da5.Fill(ds.Tables["amzakonadeganTraraheSaze"]);
                    da6.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze " +
                 "and date_ta>=@date_roze and  amzakonade=N'ناظر'and code_a=@code_a " +
                 " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da6.SelectCommand);
                    da6.Fill(ds.Tables["amzakonadeganNazer1"]);
                    da7.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan where date_as<=@date_roze " +
                 "and date_ta>=@date_roze and  amzakonade=N'دوم'and code_a=@code_a " +
                 " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dya ORDER BY date_ta DESC", ClsFunction.con);
                    AddAmzakonadeganParameters(da7.SelectCommand);
                    da7.Fill(ds.Tables["amzakonadeganMali"]);
                }
               
            }
            catch { }
            // The barcode row is read back over ClsFunction.con in either branch, the same
            // database the insert targeted.
            SqlDataAdapter da14 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da14.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
            else
                da14.SelectCommand = new SqlCommand("select * from Table_ImageBarcode where IdKarbar=@IdKarbar ", ClsFunction.con);
            // Prefixing "" turns IdKarbar into a string, and a null IdKarbar into an empty string.
            da14.SelectCommand.Parameters.AddWithValue("@IdKarbar", "" + ClsFunction.IdKarbar);
            da14.Fill(ds.Tables["Table_ImageBarcode"]);

            // SetDataSource comes after every Fill so the report binds the fully loaded tables.
            khalafiorReport.SetDataSource(ds);
            calriro.rep_set.seting(khalafiorReport);
            // Id is spliced unquoted into the formula, so it is compared as a number. Example: Id
            // "15" gives {H_Table_Parvane.id}=15.
            khalafiorReport.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id;
            khalafiorReport.SetParameterValue("name_os", Classfrm.OstanName);
            khalafiorReport.SetParameterValue("nameb", Classfrm.BakhshName);
            khalafiorReport.SetParameterValue("namedy", Classfrm.DehyariName);
            khalafiorReport.SetParameterValue("namesh", Classfrm.ShahrestanName);

            // This is the negation of the branch condition at 118: Ersal false and a "04" prefix.
            // It therefore marks exactly the case where the signatories and the barcode were
            // skipped. Text2 gets the draft title.
            if (!Convert.ToBoolean(ds.Tables["H_Table_Parvane6"].Rows[0]["Ersal"]) & ClsFunction.code_dy.Substring(0, 2) == "04")
            {
                CrystalDecisions.CrystalReports.Engine.TextObject Txt2_ =
                    khalafiorReport.ReportDefinition.ReportObjects["Text2"] as CrystalDecisions.CrystalReports.Engine.TextObject;
                Txt2_.Text = "گواهی عدم خلافی(پیش نویس)";
            }
            crystalReportViewer1.ReportSource = khalafiorReport;
             // ShowDialog blocks the caller until the report form is closed.
             this.ShowDialog();
        }

        private static void AddAmzakonadeganParameters(SqlCommand command)
        {
            command.Parameters.AddWithValue("@date_roze", "" + Fensaro.set_data.date_roze);
            command.Parameters.AddWithValue("@code_a", "" + ClsFunction.code_a);
            command.Parameters.AddWithValue("@code_sh", "" + ClsFunction.code_sh);
            command.Parameters.AddWithValue("@code_b", "" + ClsFunction.code_b);
            command.Parameters.AddWithValue("@code_da", "" + ClsFunction.code_da);
            command.Parameters.AddWithValue("@code_dya", "" + ClsFunction.code_dya);
        }

        /// <summary>
        /// Fills the invitation report purely from parameters, with no database access. DateA
        /// always takes Fensaro.set_data.date_roze rather than the passed Date, which goes to
        /// DateB.
        /// </summary>
        public void PrintDavatName(string Name, string Mozo, string Date,string  Saat,string D1,string D2,string D3,string D4,string mahal)
        {
            comboBox1.Visible = false;
            label1.Visible = false;
            Bravara.Report.DavatName DavatNameReport = new Bravara.Report.DavatName();

            DavatNameReport.SetParameterValue("Name", Name);
            DavatNameReport.SetParameterValue("Mozo", Mozo);
            DavatNameReport.SetParameterValue("DateA", Fensaro.set_data.date_roze);
            DavatNameReport.SetParameterValue("DateB", Date);
            DavatNameReport.SetParameterValue("Saat", Saat);
            DavatNameReport.SetParameterValue("D1", D1);
            DavatNameReport.SetParameterValue("D2", D2);
            DavatNameReport.SetParameterValue("D3", D3);
            DavatNameReport.SetParameterValue("D4", D4);
            DavatNameReport.SetParameterValue("mahal", mahal);
            DavatNameReport.SetParameterValue("Name_dy", Classfrm.DehyariName);
            crystalReportViewer1.ReportSource = DavatNameReport;
                this.ShowDialog();
          
        }

        /// <summary>
        /// Sets the same eleven parameters as PrintDavatName but on the DavatNameA4 layout. A
        /// parameter added to one report needs adding here too, or the two will differ.
        /// </summary>
        public void PrintDavatName4(string Name, string Mozo, string Date, string Saat, string D1, string D2, string D3, string D4, string mahal)
        {
            comboBox1.Visible = false;
            label1.Visible = false;
            Bravara.Report.DavatNameA4 DavatNameReport = new Bravara.Report.DavatNameA4();

            DavatNameReport.SetParameterValue("Name", Name);
            DavatNameReport.SetParameterValue("Mozo", Mozo);
            DavatNameReport.SetParameterValue("DateA", Fensaro.set_data.date_roze);
            DavatNameReport.SetParameterValue("DateB", Date);
            DavatNameReport.SetParameterValue("Saat", Saat);
            DavatNameReport.SetParameterValue("D1", D1);
            DavatNameReport.SetParameterValue("D2", D2);
            DavatNameReport.SetParameterValue("D3", D3);
            DavatNameReport.SetParameterValue("D4", D4);
            DavatNameReport.SetParameterValue("mahal", mahal);
            DavatNameReport.SetParameterValue("Name_dy", Classfrm.DehyariName);
            crystalReportViewer1.ReportSource = DavatNameReport;
                this.ShowDialog();

        }

        /// <summary>
        /// Loads one meeting row from H_Table_Jalase by Id. The four detail tables are matched
        /// through their IdJ column to the same Id, all scoped by code_dy.
        /// </summary>
        public void PrintSoratjalase(string Id,string  S1,string S2)
        {
            comboBox1.Visible = false;
            label1.Visible = false;
            Bravara.Report.SoratJalase SJReport = new Bravara.Report.SoratJalase();
            DataSet1 ds = new DataSet1();
            SqlDataAdapter da1 = new SqlDataAdapter();
            SqlDataAdapter da_Madoein, da_MBahs, da_MMosavabe, da_DastorKar;
            if (ClsFunction.ParvaneInInternet)
                da1.SelectCommand = new SqlCommand("select * from H_Table_Jalase where code_dy=@code_dy and Id=@Id", ClsFunction.ConEnternet);
            else
                da1.SelectCommand = new SqlCommand("select * from H_Table_Jalase where code_dy=@code_dy and Id=@Id", ClsFunction.con);
            da1.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            // Id is already a string, so ToString passes it through unchanged.
            da1.SelectCommand.Parameters.AddWithValue("@Id", Id.ToString());
            da1.Fill(ds.Tables["H_Table_Jalase"]);

            // Each detail table below follows the same pattern: pick the connection by
            // ParvaneInInternet, bind code_dy and Id, and fill the same-named table in DataSet1.
            da_Madoein = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da_Madoein.SelectCommand = new SqlCommand("select * from H_Table_JalaseMadoein where code_dy=@code_dy and IdJ =@Id ", ClsFunction.ConEnternet);
            else
                da_Madoein.SelectCommand = new SqlCommand("select * from H_Table_JalaseMadoein where code_dy=@code_dy and IdJ =@Id ", ClsFunction.con);
            da_Madoein.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da_Madoein.SelectCommand.Parameters.AddWithValue("@Id", Id);
            da_Madoein.Fill(ds.Tables["H_Table_JalaseMadoein"]);

            da_MBahs = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da_MBahs.SelectCommand = new SqlCommand("select * from H_Table_JalaseMBahs where code_dy=@code_dy and IdJ =@Id ", ClsFunction.ConEnternet);
            else
                da_MBahs.SelectCommand = new SqlCommand("select * from H_Table_JalaseMBahs where code_dy=@code_dy and IdJ =@Id ", ClsFunction.con);
            da_MBahs.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da_MBahs.SelectCommand.Parameters.AddWithValue("@Id", Id);
            da_MBahs.Fill(ds.Tables["H_Table_JalaseMBahs"]);

            da_MMosavabe = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da_MMosavabe.SelectCommand = new SqlCommand("select * from H_Table_JalaseMMosavabe where code_dy=@code_dy and IdJ =@Id ", ClsFunction.ConEnternet);
            else
                da_MMosavabe.SelectCommand = new SqlCommand("select * from H_Table_JalaseMMosavabe where code_dy=@code_dy and IdJ =@Id ", ClsFunction.con);
            da_MMosavabe.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da_MMosavabe.SelectCommand.Parameters.AddWithValue("@Id", Id);
            da_MMosavabe.Fill(ds.Tables["H_Table_JalaseMMosavabe"]);

            da_DastorKar = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                da_DastorKar.SelectCommand = new SqlCommand("select * from H_Table_JalaseDastorKar where code_dy=@code_dy and IdJ =@Id ", ClsFunction.ConEnternet);
            else
                da_DastorKar.SelectCommand = new SqlCommand("select * from H_Table_JalaseDastorKar where code_dy=@code_dy and IdJ =@Id ", ClsFunction.con);
            da_DastorKar.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            da_DastorKar.SelectCommand.Parameters.AddWithValue("@Id", Id);
            da_DastorKar.Fill(ds.Tables["H_Table_JalaseDastorKar"]);

            // The data source is set only after all five tables are filled, as in the permit
            // report.
            SJReport.SetDataSource(ds);
            calriro.rep_set.seting(SJReport);
            // Unlike the SQL parameters, the formula gets Id passed through ClsFunction.Val and
            // then ToString, and it is spliced unquoted, so it is compared as a number against
            // {H_Table_Jalase.Id}.
            SJReport.RecordSelectionFormula = "{H_Table_Jalase.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Jalase.Id}=" + ClsFunction.Val(Id).ToString() + "   ";
            SJReport.SetParameterValue("Name_dy", Classfrm.DehyariName);
            SJReport.SetParameterValue("Ostan", Classfrm.OstanName);
            SJReport.SetParameterValue("Sharestan", Classfrm.ShahrestanName);
            SJReport.SetParameterValue("Bakhsh", Classfrm.BakhshName);
            // s1 and s2 are passed through from the caller unchanged.
            SJReport.SetParameterValue("s1", S1);
            SJReport.SetParameterValue("s2", S2);
            crystalReportViewer1.ReportSource = SJReport;
            // ShowDialog blocks the caller until the minutes report form is closed.
            this.ShowDialog();
        }

    }
}
