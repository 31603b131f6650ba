/*
 * Lists, for each person identified by IdShaksh and CodeKhanevar, the summed charges and payments
 * drawn from several fee tables, optionally limited by the from-date and to-date boxes. dgshow1
 * builds one UNION query from those tables, runs it through ClsFunction.FunQry and binds the
 * result to the grid Dg. The grid is reloaded when the form is shown (through Reset), on every
 * change of visibility, and by the load button. Closing only hides the form and clears its
 * filters, dates and data, so the same instance can be shown again. The context menu opens the
 * account-book form for the selected person, and the export button writes the grid's data to an
 * Excel file.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using Janus.Windows.GridEX;
using FarsiMessageBox;


namespace Bravara
{
    public partial class Frm_AR_Taraz : Form
    {
        /// <summary>
        /// Set back to zero each time dgshow1 rebinds the grid.
        /// </summary>
        decimal sumrows = 0;


        public Frm_AR_Taraz()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Clears the value in each filter-row cell and the root table's filter condition. Any
        /// exception there is ignored so that the hide below still runs.
        /// </summary>
        private void Frm_AR_Taraz_FormClosing(object sender, FormClosingEventArgs e)
        {
            try
            {
                for (int i = 0; i < Dg.RootTable.Columns.Count; i++) Dg.FilterRow.Cells[i].Value = null; Dg.RootTable.FilterCondition = null;
            }
            catch { }
            // Cancelling keeps this instance alive for reuse. Hide raises VisibleChanged, so
            // dgshow1 runs once here with the old dates still in place, and the next lines then
            // clear the dates and unbind the grid.
            e.Cancel = true;
            this.Hide();
            TAzdate.Text = "";
            TTadate.Text = "";
            Dg.DataSource = null;
        }

        /// <summary>
        /// With both date boxes empty, dgshow1 adds no date conditions, so the grid covers every
        /// period.
        /// </summary>
        public void Reset()
        {
            TAzdate.Text = "";
            TTadate.Text = "";
            dgshow1();
            
        }

        private void Frm_AR_Taraz_Shown(object sender, EventArgs e)
        {
            // Records a "view" activity for the current user. The date goes through
            // MiladiToShamsi, and the time is built without zero padding, so 9:05:07 is sent as
            // "9:5:7".
            ClsFunction.Amalkard(ClsFunction.IdKarbar, (ClsFunction.MiladiToShamsi(Classfrm.dRemoteDate.Year.ToString(), Classfrm.dRemoteDate.Month.ToString(), Classfrm.dRemoteDate.Day.ToString())), Classfrm.dRemoteDate.Hour.ToString() + ":" + Classfrm.dRemoteDate.Minute.ToString() + ":" + Classfrm.dRemoteDate.Second, "مشاهده", "دهیاری", this.Text.Trim(), "", "");

         Reset();
        }

        private void LoadButton_Click(object sender, EventArgs e)
        {
            dgshow1();
        }

        private void ExportExcelButton_Click(object sender, EventArgs e)
        {
            string path = string.Empty;
            System.Windows.Forms.SaveFileDialog fDialog = new System.Windows.Forms.SaveFileDialog();

            fDialog.Filter = "Excel files |*.xlsx";
            
            fDialog.FilterIndex = 2;
            fDialog.RestoreDirectory = true;
            fDialog.FileName = this.Text;
            if (fDialog.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                path = fDialog.FileName;

                try
                {
                    // The dataset is read from the grid Dg, not from a new query. Any failure
                    // while reading or writing shows the error and returns before the file can be
                    // opened.
                    var set = ClsFunction.GetDataSetFromJanusGridEx(Dg, "");
                    CreateExcelFile.CreateExcelDocument(set, path);  
                }
                
                catch (Exception ex)
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, ex.Message, "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;

                }

                try
                {
                    DataTable dataTable_sh = new System.Data.DataTable();
                    // Opens the written file with the shell only when the settings table has a row
                    // whose ShowExcel is '1'. A failure in the query or in the launch is ignored,
                    // because the file is already saved.
                    dataTable_sh = ClsFunction.FunQry(false, " select ShowExcel from  Table_TanZimat_deh where ShowExcel='1' ");

                    if (dataTable_sh.Rows.Count > 0)
                    {
                        try
                        {
                            System.Diagnostics.Process.Start(path);
                        }
                        catch { }
                    }


                }
                catch { }
            }

        }

        private void ContextMenuStrip1_Click(object sender, EventArgs e)
        {
            try
            {
                // The row read is the one at the current row's AbsolutePosition minus one. Cells 0
                // and 1 must both be non-empty. A null cell value or a missing current row throws,
                // and the catch below shows the same "select a row" message.
                if ((Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value).ToString() != "" && (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value).ToString() != null && (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[1].Value).ToString() != "" && (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[1].Value).ToString() != null)
                {
                    Classfrm.SFrm_AR_Daftar.HasName = true;

                    // The account-book tab is added first. Then cells 1 and 0 go into the Tag
                    // properties, cells 6 and 2 go into the Text properties, and its dates are
                    // cleared so that its dgshow covers all periods.
                    Classfrm.SForm_main1.AddNewTab(Classfrm.SFrm_AR_Daftar);

                    Classfrm.SFrm_AR_Daftar.TName.Tag = (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[1].Value).ToString();
                    Classfrm.SFrm_AR_Daftar.TLastName.Tag = (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[0].Value).ToString();
                    Classfrm.SFrm_AR_Daftar.TName.Text = (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[6].Value).ToString();
                    Classfrm.SFrm_AR_Daftar.TLastName.Text = (Dg.GetRow(Dg.CurrentRow.AbsolutePosition - 1).Cells[2].Value).ToString();


                    Classfrm.SFrm_AR_Daftar.TAzdate.Text = "";
                    Classfrm.SFrm_AR_Daftar.TTadate.Text = "";
                    Classfrm.SFrm_AR_Daftar.dgshow();
                }
                else
                {
                    FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف",  MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);
                    return;
                }
            }
            catch
            {
                FarsiMessageBox.MsgBox.ShowMessage(0, "لطفا ردیف مورد نظر را انتخاب نمائید", "خطا", "تائید", "خیر", "انصراف", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign);

            }
        }

        private void Frm_AR_Taraz_KeyDown(object sender, KeyEventArgs e)
        {
            // KeyPreview is on, so Escape reaches this handler even when a child control has
            // focus. If f1Form_ER_Zamin is visible, only that form is closed.
            if (e.KeyCode == Keys.Escape)
            {
                if (Classfrm.f1Form_ER_Zamin.Visible)
                {
                    Classfrm.f1Form_ER_Zamin.Close();
                }
                else
                {
                    // Close is turned into a hide by FormClosing, so Visible is false afterwards.
                    // The tab page and the Articles entries are then removed, matched by the
                    // trimmed form title.
                    this.Close();
                    try
                    {
                        if (!(this.Visible))
                        {
                            Classfrm.SForm_main1.uiTab1.TabPages.Remove(Classfrm.SForm_main1.uiTab1.TabPages[this.Text.Trim()]);
                            Classfrm.SForm_main1.Articles.RemoveAll(s => s.FormTitle == this.Text.Trim());
                        }
                    }
                    catch { }
                }
            }
            

        }

        private void TTadate_KeyDown(object sender, KeyEventArgs e)
        {
            // Enter or Down in the to-date box moves focus to the toolbar.
            if (e.KeyCode == Keys.Enter || e.KeyCode == Keys.Down)
            {
                this.ActiveControl = BindingNavigator1; 
            }
        }

        private void Dg_FormattingRow(object sender, RowLoadEventArgs e)
        {
          
        }


        public void dgshow1()
        {
            Dg.DataSource = null;
            System.Data.DataTable dt = new System.Data.DataTable();

            // Each single quote is doubled, because these values are placed inside SQL string
            // literals. For example, O'B becomes O''B.
            string codeDy = (ClsFunction.code_dy ?? "").Replace("'", "''");
            string azDate = TAzdate.Text.Trim().Replace("'", "''");
            string taDate = TTadate.Text.Trim().Replace("'", "''");

            string w11 = "";
            string w12 = "";
            string w13 = "";
            string w21 = "";
            string w31 = "";

            // Each source table keeps its date in its own column, so there are five fragments: w11
            // (DateDaryaft), w12 (DateKolli), w13 (DateMohasebe), w21 (TDate2) and w31
            // (DateAvarez). Three cases apply: both bounds, the from-date only, or the to-date
            // only. When both boxes are empty, every fragment stays empty and no date limit
            // applies. The dates are compared as strings, so the ordering holds only when both
            // sides use the same fixed-width format.
            if (TAzdate.Text.Trim() != "" && TTadate.Text.Trim() != "")
            {
                w11 = "  and DateDaryaft>='" + azDate + "'" + " and DateDaryaft<='" + taDate + "' ";
                w12 = "" + " and DateKolli>='" + azDate + "'" + " and DateKolli<='" + taDate + "' ";
                w13 = "  and DateMohasebe>='" + azDate + "'" + " and DateMohasebe<='" + taDate + "' ";
                w21 = " and  TDate2>='" + azDate + "'" + " and TDate2<='" + taDate + "' ";
                w31 = " and  DateAvarez>='" + azDate + "'" + " and DateAvarez<='" + taDate + "' ";
            }

            if (TAzdate.Text.Trim() != "" && TTadate.Text.Trim() == "")
            {
                w11 = "  and DateDaryaft>='" + azDate + "'  ";
                w12 = " and DateKolli>='" + azDate + "'  ";
                w13 = "  and DateMohasebe>='" + azDate + "'  ";
                w21 = " and  TDate2>='" + azDate + "' ";
                w31 = " and  DateAvarez>='" + azDate + "'  ";
            }

            if (TAzdate.Text.Trim() == "" && TTadate.Text.Trim() != "")
            {
                w11 = "   and DateDaryaft<='" + taDate + "' ";
                w12 = "  and DateKolli<='" + taDate + "' ";
                w13 = "   and DateMohasebe<='" + taDate + "' ";
                w21 = "  and TDate2<='" + taDate + "' ";
                w31 = "  and DateAvarez<='" + taDate + "' ";
            }

            // These stay empty. They sit directly after "where", so any value put in them must end
            // with "and".
            string w1 = "";
            string w2 = "";
            string w3 = "";

            // The outer query groups the union X by IdShaksh and CodeKhanevar. It sums
            // MablaghAvarez1 as Talab and MablaghDaryaft1 as Bedehi, and fetches the names with
            // correlated subqueries on Table_ER_Khanevar_Afrad. UNION takes its column names from
            // this first branch, so the branches line up by position: the first two columns of
            // every branch are the person id and the household code, whatever each branch calls
            // them. This branch (Noe 4) adds the opening Talab to the payment side, dated by
            // DateDaryaft.
            string q =
                " select sum(X.MablaghAvarez1) as Talab,sum(X.MablaghDaryaft1) as Bedehi, (select  Name+ ' ' + LastName   from Table_ER_Khanevar_Afrad where code_dy='" + codeDy + "' and X.CodeKhanevar=CodeKhanevar and X.IdShaksh=Id) as Name1, (select  Name from Table_ER_Khanevar_Afrad where code_dy='" + codeDy + "' and X.CodeKhanevar=CodeKhanevar and X.IdShaksh=Id) as Name,(select  LastName   from Table_ER_Khanevar_Afrad where code_dy='" + codeDy + "' and X.CodeKhanevar=CodeKhanevar and X.IdShaksh=Id) as LastName, X.CodeKhanevar as CodeKhanevar,X.IdShaksh as IdShaksh from "
                + " (select  Name as IdShaksh,LastName as CodeKhanevar, '2' as IdTartib,Id,'4' as Noe,SharheDarftar4 as Tozihat,(-1 * Talab )as mande, DateDaryaft as Date1,'0' as MablaghAvarez1,Talab as MablaghDaryaft1,ShomareFish as shomare1,N'اول دوره دریافت عوارض'+' '+cast((select Name from Table_AR_M_Avarez where  code_dy='" + codeDy + "' and Id=Table_AR_Avaledore.Avarez)as nvarchar(150)) as sharh1 "
                + " from Table_AR_Avaledore where " + w1 + "   code_dy='" + codeDy + "'    and Talab<>'0' " + w11 + " ";

            q = q + " union  ";
            // Noe 1 adds the same opening Talab to the charge side, dated by DateKolli. When both
            // dates are in range, an opening Talab of 100 adds 100 to both Talab and Bedehi.
            q = q + " select Name,LastName,'1' as IdTartib,Id,'1' as Noe,SharheDarftar1 as Tozihat, Talab as mande,  DateKolli as Date1,Talab as MablaghAvarez1,'0' as MablaghDaryaft1,'' as shomare1,'اول دوره بابت عوارض'+' '+cast((select Name from Table_AR_M_Avarez where  code_dy='" + codeDy + "' and Id=Table_AR_Avaledore.Avarez)as nvarchar(150)) as sharh1  "
                + " from Table_AR_Avaledore where  " + w1 + "   code_dy='" + codeDy + "'   and Talab<>'0' " + w12 + "  ";

            q = q + " union  ";
            // Noe 2 adds the opening Bedehi to the payment side, dated by DateKolli.
            q = q + " select Name,LastName,'2' as IdTartib,Id,'2' as Noe,SharheDarftar2 as Tozihat,(  -cast(Bedehi as bigint))as mande,  DateKolli as Date1,'0' as MablaghAvarez1,Bedehi as MablaghDaryaft1,'' as shomare1,N'اول دوره بدهی دهیاری عوارض'+' '+cast((select Name from Table_AR_M_Avarez where  code_dy='" + codeDy + "' and Id=Table_AR_Avaledore.Avarez)as nvarchar(150)) as sharh1  "
                + " from Table_AR_Avaledore where  " + w1 + "    code_dy='" + codeDy + "' and Bedehi<>'0'  " + w12 + "  ";


            q = q + " union  ";

            // Noe 3 subtracts that Bedehi again, dated by DateDaryaft. When both dates are in
            // range, a Bedehi of 30 contributes +30 and -30, which nets to 0 in Bedehi.
            q = q + " select  Name,LastName,'2' as IdTartib,Id,'3' as Noe,SharheDarftar3 as Tozihat, Bedehi as mande,  DateDaryaft as Date1,'0' as MablaghAvarez1,(-1 * Bedehi ) as MablaghDaryaft1,ShomareFish as shomare1,N'اول دوره پرداخت بدهی دهیاری عوارض'+' '+cast((select Name from Table_AR_M_Avarez where  code_dy='" + codeDy + "' and Id=Table_AR_Avaledore.Avarez)as nvarchar(150)) as sharh1  "
                + " from Table_AR_Avaledore where  " + w1 + "    code_dy='" + codeDy + "'   and Bedehi<>'0'  " + w11 + "  ";

            q = q + " union  ";

            // Noe 5 covers computed fees. The charge is MablaghAvarez + Moavaghe - Takhfif, for
            // example 1000 + 200 - 100 = 1100. ArzeshAfzode is added only to mande, so with 50 it
            // gives 1150, which is not summed. The date filter is applied to the parent
            // calculation through IdMohasebe.
            q = q + " select IdAfrad,IdKanevar,'5' as IdTartib,IdGabz as Id,'5' as Noe,SharheDaftarAvarez as Tozihat,( MablaghAvarez  + Moavaghe - Takhfif+ isnull(ArzeshAfzode,0) )as mande,   (select DateMohasebe from Table_AR_Mohasebe where Id=Table_AR_Mohasebe_ZirList.IdMohasebe and code_dy='" + codeDy + "') as Date1,( MablaghAvarez + Moavaghe -  Takhfif ) as MablaghAvarez1, '0' as MablaghDaryaft1,(cast((select REPLACE (DateMohasebe,'/','') from Table_AR_Mohasebe where Id=Table_AR_Mohasebe_ZirList.IdMohasebe and code_dy='" + codeDy + "') as nvarchar(10))+cast (IdKanevar as nvarchar(10))+ cast (IdAfrad as nvarchar(10))+ cast (IdGabz as nvarchar(10))) as shomare1,'محاسبه عوارض'+' '+cast((select Name from Table_AR_M_Avarez where  code_dy='" + codeDy + "' and Id in (select IdAvarez from Table_AR_Mohasebe where Id=Table_AR_Mohasebe_ZirList.IdMohasebe and code_dy='" + codeDy + "' ))as nvarchar(150)) as sharh1 "
                + " from Table_AR_Mohasebe_ZirList where " + w2 + "  code_dy='" + codeDy + "' and IdMohasebe in (select Id from Table_AR_Mohasebe where code_dy='" + codeDy + "' " + w13 + " ) ";

            q = q + " union ";

            // Noe 6 covers permit fees. The charge is TMabkol2, and the payment is the sum of
            // Table_Avarez_Daryaft rows matching this Id and Avarez; isnull turns "no receipts"
            // into 0. Only the charge date TDate2 is filtered, so receipts from any date are
            // counted.
            q = q + " select IdShaksh,CodeKhanevar,'6' as IdTartib,Id,'6' as Noe,TSharh2 as Tozihat,( TMabkol2 - (select isnull( sum( Mablagh),0) from Table_Avarez_Daryaft where IdAvarez =Table_AR_MohasebeFardiParvane.Id  and TAvarez=Table_AR_MohasebeFardiParvane.Avarez  and code_dy='" + codeDy + "') )as mande,  TDate2 as Date1, TMabkol2 as MablaghAvarez1, (select isnull( sum( Mablagh),0) from Table_Avarez_Daryaft where code_dy='" + codeDy + "' and IdAvarez =Table_AR_MohasebeFardiParvane.Id  and TAvarez=Table_AR_MohasebeFardiParvane.Avarez )  as MablaghDaryaft1,REPLACE(TDate2, '/', '') + cast (CodeKhanevar as nvarchar(10))+ cast (IdShaksh as nvarchar(10))+ cast (Id as nvarchar(10)) as shomare1,'محاسبه عوارض'+' '+cast((select Name from Table_AR_M_Avarez where  code_dy='" + codeDy + "'  and Id=Table_AR_MohasebeFardiParvane.Avarez )as nvarchar(150)) as sharh1  "
                + " from Table_AR_MohasebeFardiParvane where " + w3 + "    code_dy='" + codeDy + "' " + w21 + "   ";


            q = q + " union ";


            // This is the same pattern for individual fees, with the charge Mab - Takhpiph and the
            // date DateAvarez. UNION drops rows that are identical in every column, so two
            // identical entries would be counted once.
            q = q + " select IdShaksh,CodeKhanevar,'6' as IdTartib,Id,'6' as Noe,Sharh as Tozihat,( Mab-Takhpiph - (select isnull( sum( Mablagh),0) from Table_Avarez_Daryaft where IdAvarez =Table_AR_MohasebeFardi.Id  and TAvarez=Table_AR_MohasebeFardi.Avarez  and code_dy='" + codeDy + "') )as mande,  DateAvarez as Date1, Mab-Takhpiph as MablaghAvarez1, (select isnull( sum( Mablagh),0) from Table_Avarez_Daryaft where IdAvarez =Table_AR_MohasebeFardi.Id  and TAvarez=Table_AR_MohasebeFardi.Avarez  and code_dy='" + codeDy + "')   as MablaghDaryaft1,REPLACE(DateAvarez, '/', '') + cast (CodeKhanevar as nvarchar(10))+ cast (IdShaksh as nvarchar(10))+ cast (Id as nvarchar(10)) as shomare1,'محاسبه عوارض'+' '+cast((select Name from Table_AR_M_Avarez where  code_dy='" + codeDy + "'  and Id=Table_AR_MohasebeFardi.Avarez )as nvarchar(150)) as sharh1  "
                + " from Table_AR_MohasebeFardi where " + w3 + "    code_dy='" + codeDy + "' " + w31 + " ";
    
            // Rows whose person id or household code is zero or negative are dropped before
            // grouping.
            q = q + " ) as X   where X.IdShaksh>0 and X.CodeKhanevar>0  GROUP BY  X.IdShaksh,X.CodeKhanevar ";




            dt = ClsFunction.FunQry(false, (q));

         

            sumrows = 0;
            Dg.DataSource = dt;
            Dg.Row = -3;

 

           
        }

      

        /// <summary>
        /// This runs on both show and hide, so each reopen reloads with the current date boxes.
        /// </summary>
        private void Frm_AR_Taraz_VisibleChanged(object sender, EventArgs e)
        {
            dgshow1();
        }

        private void ToolStripMenuItem1_Click(object sender, EventArgs e)
        {
        }

    }
}
