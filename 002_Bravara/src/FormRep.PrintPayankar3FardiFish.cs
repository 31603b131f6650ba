/*
 * Builds two Crystal Reports and shows or prints them in the form's crystalReportViewer1. The
 * permit report fills one DataSetParvane with six signatory rows, seven permit tables and a QR
 * image. It binds the dataset, narrows it to one district code and Id, then either prints or opens
 * the form modally. The QR image goes to a file under Temporary, then to a per-user row in
 * Table_ImageBarcode, and only then into the dataset, so the write must come before the read. The
 * fee slip has no data source and gets every value from parameters. Both methods set the
 * visibility of comboBox1 and label1, so the one that runs last decides it.
 */
using System;
using System.Windows.Forms;
using DevComponents.DotNetBar.Rendering;
using System.Data.SqlClient;
using System.Linq;
using System.Web;
using System.IO;
using Newtonsoft.Json;
using CrystalDecisions.CrystalReports.Engine;

namespace Bravara
{
    public partial class FormRep : Form
    {
        #region Parvane

        /// <summary>
        /// Id is placed unquoted into the record selection formula, so it must be numeric text. If
        /// the QR bitmap cannot be read back, the method returns before binding, and nothing is
        /// printed or shown.
        /// </summary>
        public void PrintParvanePayankar3(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1, string ch, string noeprint)
        {

            // The selector and its label are shown only for this report; PrintParvaneFardiFish
            // hides them again.
            comboBox1.Visible = true;
            label1.Visible = true;

            Report.payankar3 rpt = new Report.payankar3();

            DataSetParvane ds1 = new DataSetParvane();

            // با پروانه ارتباطی با اینترنت ندارد
            #region Aghayan
            SqlDataAdapter sdaTedad2 = new SqlDataAdapter();
            // Each signatory query keeps only rows whose date_as to date_ta range contains
            // @date_roze. top(1) with ORDER BY date_ta DESC keeps the term that ends latest when
            // several overlap that day. The six blocks differ only in the amzakonade literal and
            // the DataSet table they fill.
            sdaTedad2.SelectCommand = new SqlCommand(
                "select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'سوم'" +
                "and code_a=@code_a" +
                 "  and code_sh=@code_sh" +
                 " and code_b=@code_b" +
                 " and code_da=@code_da" +
                 " and code_dy=@code_dy" +
                " ORDER BY date_ta DESC"
                , ClsFunction.con);
            // The query refers to @date_roze, @code_a, @code_sh, @code_b, @code_da and @code_dy,
            // so the helper must add every one of them or the command fails when Fill runs.
            AddSignatoryParameters(sdaTedad2.SelectCommand);
            // When no row matches a role on that date, Fill leaves the table empty instead of
            // throwing.
            sdaTedad2.Fill(ds1.Tables["amzakonadeganDehyar"]);


            SqlDataAdapter sdaTedad3 = new SqlDataAdapter();
            sdaTedad3.SelectCommand = new SqlCommand(
                "select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر فنی'" +
                "and code_a=@code_a" +
                 "  and code_sh=@code_sh" +
                 " and code_b=@code_b" +
                 " and code_da=@code_da" +
                 " and code_dy=@code_dy" +
                " ORDER BY date_ta DESC"
                , ClsFunction.con);
            AddSignatoryParameters(sdaTedad3.SelectCommand);
            sdaTedad3.Fill(ds1.Tables["amzakonadeganNazer"]);

            SqlDataAdapter sdaTedad4 = new SqlDataAdapter();
            sdaTedad4.SelectCommand = new SqlCommand(
                "select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح معماری'" +
                "and code_a=@code_a" +
                 "  and code_sh=@code_sh" +
                 " and code_b=@code_b" +
                 " and code_da=@code_da" +
                 " and code_dy=@code_dy" +
                " ORDER BY date_ta DESC"
                , ClsFunction.con);
            AddSignatoryParameters(sdaTedad4.SelectCommand);
            sdaTedad4.Fill(ds1.Tables["amzakonadeganMemari"]);

            SqlDataAdapter sdaTedad5 = new SqlDataAdapter();
            sdaTedad5.SelectCommand = new SqlCommand(
                "select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'طراح سازه'" +
                "and code_a=@code_a" +
                 "  and code_sh=@code_sh" +
                 " and code_b=@code_b" +
                 " and code_da=@code_da" +
                 " and code_dy=@code_dy" +
                " ORDER BY date_ta DESC"
                , ClsFunction.con);
            AddSignatoryParameters(sdaTedad5.SelectCommand);
            sdaTedad5.Fill(ds1.Tables["amzakonadeganTraraheSaze"]);

            SqlDataAdapter sdaTedad6 = new SqlDataAdapter();
            sdaTedad6.SelectCommand = new SqlCommand(
             "select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر'" +
             "and code_a=@code_a" +
              "  and code_sh=@code_sh" +
              " and code_b=@code_b" +
              " and code_da=@code_da" +
              " and code_dy=@code_dy" +
             " ORDER BY date_ta DESC"
             , ClsFunction.con);
            AddSignatoryParameters(sdaTedad6.SelectCommand);
            sdaTedad6.Fill(ds1.Tables["amzakonadeganNazer1"]);

            SqlDataAdapter sdaTedad7 = new SqlDataAdapter();
            sdaTedad7.SelectCommand = new SqlCommand(
            "select top(1) *  from amzakonadegan where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'دوم'" +
            "and code_a=@code_a" +
             "  and code_sh=@code_sh" +
             " and code_b=@code_b" +
             " and code_da=@code_da" +
             " and code_dy=@code_dy" +
            " ORDER BY date_ta DESC"
            , ClsFunction.con);
            AddSignatoryParameters(sdaTedad7.SelectCommand);
            sdaTedad7.Fill(ds1.Tables["amzakonadeganMali"]);
            #endregion

            #region Parvane

            SqlDataAdapter sda = new SqlDataAdapter();
            // ParvaneInInternet decides only where the seven permit tables are read from. The
            // signatory reads above always use ClsFunction.con.
            if (ClsFunction.ParvaneInInternet)
                sda.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                sda.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.con);
            // The same Id and district code filter all seven permit tables, so together they
            // describe a single permit.
            AddParvaneParameters(sda.SelectCommand, Id);
            sda.Fill(ds1.Tables["H_Table_Parvane"]);


            SqlDataAdapter sda2 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                sda2.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                sda2.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            AddParvaneParameters(sda2.SelectCommand, Id);
            sda2.Fill(ds1.Tables["H_Table_Parvane2"]);


            SqlDataAdapter sda3 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                sda3.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                sda3.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            AddParvaneParameters(sda3.SelectCommand, Id);
            sda3.Fill(ds1.Tables["H_Table_Parvane3"]);


            SqlDataAdapter sda4 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                sda4.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                sda4.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            AddParvaneParameters(sda4.SelectCommand, Id);
            sda4.Fill(ds1.Tables["H_Table_Parvane4"]);


            SqlDataAdapter sda5 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                sda5.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                sda5.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            AddParvaneParameters(sda5.SelectCommand, Id);
            sda5.Fill(ds1.Tables["H_Table_Parvane5"]);


            SqlDataAdapter sda6 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                sda6.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                sda6.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            AddParvaneParameters(sda6.SelectCommand, Id);
            sda6.Fill(ds1.Tables["H_Table_Parvane6"]);


            SqlDataAdapter sda7 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                sda7.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                sda7.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            AddParvaneParameters(sda7.SelectCommand, Id);
            sda7.Fill(ds1.Tables["H_Table_Parvane7"]);
            #endregion
            // The QR content is a fixed address and does not depend on the permit being printed.
            var x = new ZXing.BarcodeWriter();
            x.Format = ZXing.BarcodeFormat.QR_CODE;
            var y = x.Write("http://portal.example/DefaultA.aspx");
            var v = new System.Drawing.Bitmap(y);
            // Each call overwrites a.bmp. The Temporary folder under the working directory must
            // already exist, because this Save is not inside the try below.
            v.Save(System.IO.Path.Combine(Directory.GetCurrentDirectory(), "Temporary", "a.bmp"));
            byte[] img;

            // The read uses the same path as the Save above, built by string concatenation instead
            // of Path.Combine.
            try { img = File.ReadAllBytes(Directory.GetCurrentDirectory() + "\\Temporary\\a.bmp"); }
            catch { return; }

            // Removing the user's earlier row first leaves at most one image row per IdKarbar, so
            // the select below returns just this image. The insert runs on Fensaro.set_data.con, a
            // different connection object from ClsFunction.con.
            ClsFunction.FunQry(false, @"delete from Table_ImageBarcode where IdKarbar='" + ClsFunction.IdKarbar + "'");
            SqlCommand cmd = new SqlCommand();
            cmd.Connection = Fensaro.set_data.con;
            cmd.CommandText = @" insert into Table_ImageBarcode  (IdKarbar ,imgbarcod)values (@IdKarbar ,@imgbarcod)   ";
            cmd.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            cmd.Parameters.AddWithValue("@imgbarcod", img);
            // Insert errors are swallowed, and the report carries on with whatever rows the select
            // below finds, which may be none.
            try
            {
                cmd.ExecuteNonQuery();
            }
            catch { }

            // This read goes to the database of the delete and insert above, also when
            // ParvaneInInternet is set.
            SqlDataAdapter ddaTedIm = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet)
                ddaTedIm.SelectCommand = new SqlCommand(
                    "select * from Table_ImageBarcode where IdKarbar=@IdKarbar "
                    , ClsFunction.con);
            else
                ddaTedIm.SelectCommand = new SqlCommand(
                   "select * from Table_ImageBarcode where IdKarbar=@IdKarbar "
                  , ClsFunction.con);
            ddaTedIm.SelectCommand.Parameters.AddWithValue("@IdKarbar", ClsFunction.IdKarbar);
            ddaTedIm.Fill(ds1.Tables["Table_ImageBarcode"]);

            // Binding comes after every Fill, so the report sees all eight groups of tables. The
            // shared settings routine is applied after the binding.
            rpt.SetDataSource(ds1);

            calriro.rep_set.seting(rpt);


            // Only the district code is trimmed. For example, code_dy " 12 " and Id "5" give
            // {H_Table_Parvane.code_dy}='12'  and {H_Table_Parvane.id}=5.
            rpt.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id;

            rpt.SetParameterValue("name_os", Classfrm.OstanName);
            rpt.SetParameterValue("nameb", Classfrm.BakhshName);
            rpt.SetParameterValue("namedy", Classfrm.DehyariName);
            rpt.SetParameterValue("namesh", Classfrm.ShahrestanName);

            // com1 chooses the copy label: 0, 1 and 2 each set a different text, and any other
            // value leaves NoePrint unset.
            if (com1 == 0)
                rpt.SetParameterValue("NoePrint", "نسخه دهیاری");
            if (com1 == 1)
                rpt.SetParameterValue("NoePrint", "نسخه مالک");
            if (com1 == 2)
                rpt.SetParameterValue("NoePrint", "نسخه بایگانی");

            crystalReportViewer1.ReportSource = rpt;
            // With "1", the report goes straight to the printer on A4: one copy, uncollated, pages
            // 1 through 1000, and the form stays hidden. Any other value opens the form modally
            // unless it is already visible. In that case only ReportSource changes.
            if (noeprint == "1")
            {
                rpt.PrintOptions.PaperSize = CrystalDecisions.Shared.PaperSize.PaperA4;

                rpt.PrintToPrinter(1, false, 1, 1000);

            }
            else
                if (!this.Visible) ShowDialog();



        }

        #endregion
        #region Avarez
        /// <summary>
        /// Fills the fee-slip report entirely from parameters and shows it modally. MabKol is
        /// printed as passed in; this method does not derive it from MabAvarez and Takhfif.
        /// </summary>
        public void PrintParvaneFardiFish(string TAvarez, string Noe, string NameShakhash, double MabAvarez, double Takhfif, double MabKol, string SodorDate, string MohlatDate, string Sharh)
        {
            comboBox1.Visible = false;
            label1.Visible = false;

            Report.FardiRptAvarezFish rpt = new global::Bravara.Report.FardiRptAvarezFish();
            // The shared settings are applied before the parameters are set. This is the reverse
            // of the permit report, where they follow SetDataSource.
            calriro.rep_set.seting(rpt);


            // Unlike the permit report, this slip also passes the Dehestan name.
            rpt.SetParameterValue("POstan", Classfrm.OstanName);
            rpt.SetParameterValue("PBakhsh", Classfrm.BakhshName);
            rpt.SetParameterValue("PDehestan", Classfrm.DehestanName);
            rpt.SetParameterValue("PDehyari", Classfrm.DehyariName);
            rpt.SetParameterValue("PShahrestan", Classfrm.ShahrestanName);


            // TAvarez fills the report parameter named "Name".
            rpt.SetParameterValue("Name", TAvarez);
            rpt.SetParameterValue("Noe", Noe);
            rpt.SetParameterValue("NameShakhash", NameShakhash);
            rpt.SetParameterValue("MabAvarez", MabAvarez);
            rpt.SetParameterValue("Takhfif", Takhfif);
            rpt.SetParameterValue("MabKol", MabKol);
            rpt.SetParameterValue("SodorDate", SodorDate);
            rpt.SetParameterValue("MohlatDate", MohlatDate);
            rpt.SetParameterValue("Sharh", Sharh);

            crystalReportViewer1.ReportSource = rpt;
            // ShowDialog is called with no visibility check, so the form must not already be shown
            // when this method runs, or ShowDialog throws InvalidOperationException.
            ShowDialog();

        }
        #endregion
    }
}
