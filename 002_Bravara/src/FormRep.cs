/*
 * A Windows Forms dialog that hosts a Crystal Reports viewer and shows one report per call. Each
 * full print method follows the same steps: create a report, apply calriro.rep_set.seting, pass
 * place names from Classfrm and the caller's strings as report parameters, limit rows with a
 * record selection formula built from ClsFunction.code_dy and the Id, then hand the report to the
 * viewer and open the form modally. The two parvane printers first fill a DataSetParvane from nine
 * SQL queries and bind it to the report. These methods read static state, such as the ClsFunction
 * codes and connections, Fensaro.set_data.date_roze and the Classfrm names, so that state must be
 * set before any call. The remaining print methods only store a name in chap and change
 * comboBox1's selection.
 */
using System;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using CrystalDecisions;
using System.Data.SqlClient;

namespace Bravara
{
    public partial class FormRep : Form
    {
        /// <summary>
        /// Viewer that displays whichever report the last print method assigned to ReportSource.
        /// </summary>
        private CrystalDecisions.Windows.Forms.CrystalReportViewer crystalReportViewer1;
        internal Janus.Windows.Ribbon.OfficeFormAdorner OfficeFormAdorner1;
        /// <summary>
        /// Hidden in the constructor and again by the full print methods. The selection-only
        /// methods drive it through SelectedIndex.
        /// </summary>
        private System.Windows.Forms.ComboBox comboBox1;
        private System.Windows.Forms.Label label1;
        /// <summary>
        /// Holds the name of the last selection-only print method that ran. It stays empty until
        /// one of those methods sets it, and the full print methods never change it.
        /// </summary>
        private string chap = "";
        /// <summary>
        /// Designer container for components. It is null until InitializeComponent assigns it.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        public FormRep()
        {
            // Must run first because it creates comboBox1 and label1, which the next two lines
            // dereference.
            InitializeComponent();
            comboBox1.Visible = false;
            label1.Visible = false;
        }

        /// <summary>
        /// Load handler with an empty body, so opening the form adds no work beyond what the print
        /// methods have already set up.
        /// </summary>
        private void FormRep_Load(object sender, EventArgs e)
        {
        
        }

        //************fardi**********//
        public void PrintParvaneFardi(string Id, string TAvarez, string Noe)
        {
            // The selector controls are hidden again in case this instance was used by a path that
            // made them visible.
            this.comboBox1.Visible = false;
            this.label1.Visible = false;

            // The report class fixes the layout and the data tables that the selection formula
            // below refers to.
            Bravara.Report.FardiRptAvarez rep = new Bravara.Report.FardiRptAvarez();
           
            // Shared report settings are applied before the parameters are set.
            calriro.rep_set.seting(rep);

            // Parameter names must match the parameter fields defined in FardiRptAvarez. The five
            // place names come from Classfrm, and Name and Noe come from the caller.
            rep.SetParameterValue("POstan", Classfrm.OstanName);
            rep.SetParameterValue("PBakhsh", Classfrm.BakhshName);
            rep.SetParameterValue("PDehestan", Classfrm.DehestanName);
            rep.SetParameterValue("PDehyari", Classfrm.DehyariName);
            rep.SetParameterValue("PShahrestan", Classfrm.ShahrestanName);
            rep.SetParameterValue("Name", TAvarez);
            rep.SetParameterValue("Noe", Noe);

            // Limits printing to one record. code_dy is compared as quoted text and Id is inserted
            // unquoted, so Id must be numeric text. For example, code_dy "12" and Id "7" give
            // {Table_AR_MohasebeFardi.code_dy}='12' and {Table_AR_MohasebeFardi.Id}=7.
            rep.RecordSelectionFormula = " {Table_AR_MohasebeFardi.code_dy}='" + ClsFunction.code_dy + "'  and  {Table_AR_MohasebeFardi.Id}=" + Id + " ";

            crystalReportViewer1.ReportSource = rep;
            // ShowDialog blocks the caller until the user closes the viewer, so this method
            // returns only after the report has been dismissed.
            this.ShowDialog();
          
        }
        //************fardiParvandeh**********//
        public void PrintParvaneFardi2(string Id, string TAvarez, string Noe)
        {
            this.comboBox1.Visible = false;
            this.label1.Visible = false;

            // Same steps as PrintParvaneFardi, but with the FardiRptAvarez2 layout and records
            // taken from Table_AR_MohasebeFardiParvane.
            Bravara.Report.FardiRptAvarez2 rep = new Bravara.Report.FardiRptAvarez2();
            
            calriro.rep_set.seting(rep);

            rep.SetParameterValue("POstan", Classfrm.OstanName);
            rep.SetParameterValue("PBakhsh", Classfrm.BakhshName);
            rep.SetParameterValue("PDehestan", Classfrm.DehestanName);
            rep.SetParameterValue("PDehyari", Classfrm.DehyariName);
            rep.SetParameterValue("PShahrestan", Classfrm.ShahrestanName);
            rep.SetParameterValue("Name", TAvarez);
            rep.SetParameterValue("Noe", Noe);

            // Same pattern as the fardi formula, except the fields belong to
            // Table_AR_MohasebeFardiParvane, which this report must contain.
            rep.RecordSelectionFormula = " {Table_AR_MohasebeFardiParvane.code_dy}='" + ClsFunction.code_dy + "'  and  {Table_AR_MohasebeFardiParvane.Id}=" + Id + " ";

            crystalReportViewer1.ReportSource = rep;
            this.ShowDialog();

        }

        //********************parvaneh**************//
        public void PrintParvane(string Id, string s, string m, string e1, string s1, string m1, string g,string n1,string n2,string n3)
        {
            this.comboBox1.Visible = false;
            this.label1.Visible = false;

            // The layout of this report is fed by the typed dataset below instead of by its own
            // connection, so every table it reads must be filled before SetDataSource.
            Bravara.Report.parvaneh rep = new Bravara.Report.parvaneh();
            // The table names used in the Fill calls below must exist in DataSetParvane.
            DataSetParvane ds = new DataSetParvane();
            SqlDataAdapter dard1 = new SqlDataAdapter();

            // Selects at most one amzakonadegan row whose date_as to date_ta range contains
            // date_roze and whose amzakonade equals the role literal. When several rows match,
            // ORDER BY date_ta DESC keeps the one whose period ends latest.
            dard1.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan" +
                                              " where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'سوم'" +
                                              "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
                                              " and code_da=@code_da" +
                                           " and code_dy=@code_dya" +
                                         " ORDER BY date_ta DESC", ClsFunction.con);
            // Each null static value is replaced by an empty string so every parameter receives a
            // value. The comparison then runs against empty text.
            dard1.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
            dard1.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
            dard1.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
            dard1.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
            dard1.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
            // The parameter is named @code_dya and takes ClsFunction.code_dya, yet the query
            // compares it with column code_dy.
            dard1.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
            // Fill opens ClsFunction.con if it is closed and returns it to its prior state. An
            // empty result leaves amzakonadeganDehyar with no rows.
            dard1.Fill(ds.Tables["amzakonadeganDehyar"]);
            SqlDataAdapter dard2 = new SqlDataAdapter();
            // Uses the same date and area filters as the query above but a different amzakonade
            // literal. The row goes to amzakonadeganNazer.
            dard2.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan" +
                                               " where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر فنی'" +
                                               "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
                                               " and code_da=@code_da" +
                                            " and code_dy=@code_dya" +
                                          " ORDER BY date_ta DESC", ClsFunction.con);
            dard2.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
            dard2.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
            dard2.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
            dard2.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
            dard2.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
            dard2.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
            dard2.Fill(ds.Tables["amzakonadeganNazer"]);


            SqlDataAdapter dard = new SqlDataAdapter();
            // ParvaneInInternet chooses the connection only for the seven H_Table_Parvane queries.
            // The two amzakonadegan queries above always use ClsFunction.con.
            if (ClsFunction.ParvaneInInternet==true)
                dard.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                dard.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.con);
            // Trim requires ClsFunction.code_dy to be non-null. The trimmed value must match the
            // trimmed value in the selection formula.
            dard.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            // A null Id is sent as DBNull. In SQL, id = NULL is never true, so the table then
            // stays empty.
            dard.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
            dard.Fill(ds.Tables["H_Table_Parvane"]);
            
            // H_Table_Parvane2 through H_Table_Parvane7 are loaded the same way. Each uses the
            // same connection choice, code_dy and id, and fills the DataSetParvane table with the
            // same name.
            SqlDataAdapter dard22 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet == true)
                dard22.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                dard22.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            dard22.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dard22.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
            dard22.Fill(ds.Tables["H_Table_Parvane2"]);

            SqlDataAdapter dard3 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet == true)
                dard3.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                dard3.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            dard3.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dard3.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
            dard3.Fill(ds.Tables["H_Table_Parvane3"]);

            SqlDataAdapter dard4 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet == true)
                dard4.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                dard4.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            dard4.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dard4.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
            dard4.Fill(ds.Tables["H_Table_Parvane4"]);

            SqlDataAdapter dard5 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet == true)
                dard5.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                dard5.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            dard5.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dard5.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
            dard5.Fill(ds.Tables["H_Table_Parvane5"]);


            SqlDataAdapter dard6 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet == true)
                dard6.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                dard6.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            dard6.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dard6.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
            dard6.Fill(ds.Tables["H_Table_Parvane6"]);

            SqlDataAdapter dard7 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet == true)
                dard7.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                dard7.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            dard7.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dard7.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
            dard7.Fill(ds.Tables["H_Table_Parvane7"]);

            // Binds the dataset after all nine fills, so the report sees every table that was
            // loaded.
            rep.SetDataSource(ds);

            // In this method the shared settings are applied after the data source is bound, while
            // the fardi methods apply them first.
            calriro.rep_set.seting(rep);

            // The formula filters H_Table_Parvane again by the trimmed code_dy and the unquoted
            // Id, for example {H_Table_Parvane.code_dy}='12'  and {H_Table_Parvane.id}=7.
            rep.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim()+ "'  and {H_Table_Parvane.id}=" + Id;

            // These parameter names differ from those used by the fardi reports and must match the
            // fields defined in the parvaneh report.
            rep.SetParameterValue("name_os", Classfrm.OstanName);
            rep.SetParameterValue("nameb", Classfrm.BakhshName);
            rep.SetParameterValue("namedy", Classfrm.DehyariName);
            rep.SetParameterValue("namesh", Classfrm.ShahrestanName);
            // Arguments are not passed in signature order: s goes to noezamin, s1 to noesagf, m to
            // Mehdas, e1 to noeeskelet, m1 to noenoma, g to Generji, and n1, n2 and n3 go to nm1,
            // nm2 and noma.
            rep.SetParameterValue("noezamin", s);
            rep.SetParameterValue("noesagf", s1);
            rep.SetParameterValue("Mehdas", m);
            rep.SetParameterValue("noeeskelet", e1);
            rep.SetParameterValue("noenoma", m1);
            rep.SetParameterValue("Generji", g);
            rep.SetParameterValue("nm1", n1);
            rep.SetParameterValue("nm2", n2);
            rep.SetParameterValue("noma", n3);
            crystalReportViewer1.ReportSource = rep;
            // Blocks until the viewer is closed.
            this.ShowDialog();
        }

        /// <summary>
        /// Performs the same nine queries, parameters and formula as PrintParvane, but renders them
        /// with the parvanehAstar layout. A change to one method's queries or parameter mapping has
        /// to be repeated here for both to stay in step.
        /// </summary>
        public void PrintParvaneAstar(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3)
        {
            this.comboBox1.Visible = false;
            this.label1.Visible = false;


            // The only step that differs from PrintParvane is this report class. The dataset and
            // filters that follow are the same.
            Bravara.Report.parvanehAstar rep = new Bravara.Report.parvanehAstar();
            DataSetParvane ds = new DataSetParvane();
            SqlDataAdapter dard1 = new SqlDataAdapter();

            dard1.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan" +
                                              " where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'سوم'" +
                                              "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
                                              " and code_da=@code_da" +
                                           " and code_dy=@code_dya" +
                                         " ORDER BY date_ta DESC", ClsFunction.con);
            dard1.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
            dard1.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
            dard1.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
            dard1.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
            dard1.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
            dard1.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
            // Fills amzakonadeganDehyar from ClsFunction.con, just as in PrintParvane.
            dard1.Fill(ds.Tables["amzakonadeganDehyar"]);
            SqlDataAdapter dard2 = new SqlDataAdapter();
            dard2.SelectCommand = new SqlCommand("select top(1) *  from amzakonadegan" +
                                               " where date_as<=@date_roze and date_ta>=@date_roze and  amzakonade=N'ناظر فنی'" +
                                               "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b" +
                                               " and code_da=@code_da" +
                                            " and code_dy=@code_dya" +
                                          " ORDER BY date_ta DESC", ClsFunction.con);
            dard2.SelectCommand.Parameters.AddWithValue("@date_roze", Fensaro.set_data.date_roze ?? "");
            dard2.SelectCommand.Parameters.AddWithValue("@code_a", ClsFunction.code_a ?? "");
            dard2.SelectCommand.Parameters.AddWithValue("@code_sh", ClsFunction.code_sh ?? "");
            dard2.SelectCommand.Parameters.AddWithValue("@code_b", ClsFunction.code_b ?? "");
            dard2.SelectCommand.Parameters.AddWithValue("@code_da", ClsFunction.code_da ?? "");
            dard2.SelectCommand.Parameters.AddWithValue("@code_dya", ClsFunction.code_dya ?? "");
            dard2.Fill(ds.Tables["amzakonadeganNazer"]);


            SqlDataAdapter dard = new SqlDataAdapter();
            // The choice between ConEnternet and con works here as in PrintParvane, and only for
            // the H_Table_Parvane tables.
            if (ClsFunction.ParvaneInInternet == true)
                dard.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                dard.SelectCommand = new SqlCommand("select * from H_Table_Parvane where code_dy=@code_dy and id =@id ", ClsFunction.con);
            dard.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dard.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
            dard.Fill(ds.Tables["H_Table_Parvane"]);

            SqlDataAdapter dard22 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet == true)
                dard22.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                dard22.SelectCommand = new SqlCommand("select * from H_Table_Parvane2 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            dard22.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dard22.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
            dard22.Fill(ds.Tables["H_Table_Parvane2"]);

            // Apart from its variable name, this adapter loads H_Table_Parvane3 in the same way as
            // dard3 in PrintParvane.
            SqlDataAdapter dard33 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet == true)
                dard33.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                dard33.SelectCommand = new SqlCommand("select * from H_Table_Parvane3 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            dard33.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dard33.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
            dard33.Fill(ds.Tables["H_Table_Parvane3"]);

            SqlDataAdapter dard4 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet == true)
                dard4.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                dard4.SelectCommand = new SqlCommand("select * from H_Table_Parvane4 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            dard4.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dard4.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
            dard4.Fill(ds.Tables["H_Table_Parvane4"]);

            SqlDataAdapter dard5 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet == true)
                dard5.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                dard5.SelectCommand = new SqlCommand("select * from H_Table_Parvane5 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            dard5.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dard5.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
            dard5.Fill(ds.Tables["H_Table_Parvane5"]);


            SqlDataAdapter dard6 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet == true)
                dard6.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                dard6.SelectCommand = new SqlCommand("select * from H_Table_Parvane6 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            dard6.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dard6.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
            dard6.Fill(ds.Tables["H_Table_Parvane6"]);

            SqlDataAdapter dard7 = new SqlDataAdapter();
            if (ClsFunction.ParvaneInInternet == true)
                dard7.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.ConEnternet);
            else
                dard7.SelectCommand = new SqlCommand("select * from H_Table_Parvane7 where code_dy=@code_dy and id =@id ", ClsFunction.con);
            dard7.SelectCommand.Parameters.AddWithValue("@code_dy", ClsFunction.code_dy.Trim());
            dard7.SelectCommand.Parameters.AddWithValue("@id", (object)Id ?? DBNull.Value);
            dard7.Fill(ds.Tables["H_Table_Parvane7"]);

            // All nine tables are filled at this point, so binding here gives the report its
            // complete data.
            rep.SetDataSource(ds);

            calriro.rep_set.seting(rep);

            // Id is again inserted unquoted and must be numeric text.
            rep.RecordSelectionFormula = "{H_Table_Parvane.code_dy}='" + ClsFunction.code_dy.Trim() + "'  and {H_Table_Parvane.id}=" + Id;

            rep.SetParameterValue("name_os", Classfrm.OstanName);
            rep.SetParameterValue("nameb", Classfrm.BakhshName);
            rep.SetParameterValue("namedy", Classfrm.DehyariName);
            rep.SetParameterValue("namesh", Classfrm.ShahrestanName);
            // Uses the same argument-to-parameter mapping as PrintParvane, so callers can use
            // either method with the same arguments.
            rep.SetParameterValue("noezamin", s);
            rep.SetParameterValue("noesagf", s1);
            rep.SetParameterValue("Mehdas", m);
            rep.SetParameterValue("noeeskelet", e1);
            rep.SetParameterValue("noenoma", m1);
            rep.SetParameterValue("Generji", g);
            rep.SetParameterValue("nm1", n1);
            rep.SetParameterValue("nm2", n2);
            rep.SetParameterValue("noma", n3);
            crystalReportViewer1.ReportSource = rep;
            // Blocks until the viewer is closed.
            this.ShowDialog();
        }

        /// <summary>
        /// Records its name in chap and changes comboBox1's selection; none of its arguments are
        /// read here. Any further work happens in whatever handles comboBox1's SelectedIndexChanged
        /// event, and chap lets that code tell which print method started it.
        /// </summary>
        public void PrintParvane3A(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1,string ch)
        {
            // Set before the selection changes so that a selection-change handler already sees the
            // new name.
            chap = "PrintParvane3A";
       
            // Clearing the selection first moves SelectedIndex to -1. As a result, the next
            // assignment always counts as a change, even if item 0 was already selected.
            comboBox1.SelectedItem = null;
            // Requires comboBox1 to contain at least one item, because otherwise setting index 0
            // throws ArgumentOutOfRangeException.
            comboBox1.SelectedIndex = 0;
        }

        public void PrintParvane2A(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1, string ch)
        {
            // Same pattern as PrintParvane3A, but with its own name stored in chap.
            chap = "PrintParvane2A";
            comboBox1.SelectedItem = null;
            comboBox1.SelectedIndex = 0;
        }
        public void PrintParvane2B(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1)
        {
            // Stored first, so each of the three selection changes below runs while chap already
            // holds this name.
            chap = "PrintParvane2B";

            // Resetting to -1 and then to 0 makes the move to item 0 a real change.
            comboBox1.SelectedItem = null;
            comboBox1.SelectedIndex = 0;

            // Steps the selection through indexes 1 and 2. Each step is a separate change, so a
            // SelectedIndexChanged handler runs for items 0, 1 and 2 in that order. The combo box
            // needs at least three items.
            comboBox1.SelectedIndex = 1; 
           comboBox1.SelectedIndex = 2; 
        }
        public void PrintParvaneCH( string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1, string ch)
        {
            // Same pattern as PrintParvane3A, with the name PrintParvaneCH stored for whatever
            // handles the selection change.
            chap = "PrintParvaneCH"; 
            comboBox1.SelectedItem = null;
            comboBox1.SelectedIndex = 0;


        }
        public void PrintParvaneAstraki(string Id, string s, string m, string e1, string s1, string m1, string g, string n1, string n2, string n3, int com1, string ch)
        {
            // Same pattern as PrintParvane3A, with the name PrintParvaneAstraki stored in chap.
            chap = "PrintParvaneAstraki";
            comboBox1.SelectedItem = null;
            // Selecting item 0 after the reset to -1 is the last step, so this method returns as
            // soon as the selection has changed.
            comboBox1.SelectedIndex = 0;

        }
    }
}
