/*
 * A picker that moves people into the sub-list table Table_AR_Mohasebe_ZirList for one calculation
 * (IdMohasebe) and one charge (Avarez). The caller sets both public fields before showing the
 * form, and the Shown handler calls Reset. Reset reads the charge's NoeMablagh and fills Dg with
 * candidate rows not yet in the sub-list, either directly for a fixed amount or, for a formula, by
 * walking the date range on the calculation form backwards through the charge's calculation
 * methods. On that walk MohasebeAshkhas turns each formula's comma-separated tokens into SELECTs
 * unioned into FinQuery. The forward buttons, the double-click, and the back buttons insert or
 * delete sub-list rows, then call Reset so both grids reload from the table.
 */
using Fensaro;
using System;
using System.Data;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Forms;

namespace Bravara
{
    public partial class Frm_AR_Mohasebe_Ashkhas : Form
    {
        /// <summary>
        /// Set by the caller before the form is shown. Avarez selects the charge whose amount type
        /// and formulas drive Reset, and 0 only clears Dg. IdMohasebe scopes every read and write
        /// of the sub-list. typeVisit 1 disables the four move buttons and the double-click insert.
        /// </summary>
        public int Avarez, IdMohasebe, typeVisit = 0;
        /// <summary>
        /// FinQuery gathers the union of SELECTs that MohasebeAshkhas builds during one formula
        /// walk, and Reset empties it after use. querySabet holds the all-household SELECT used
        /// when a formula has no recognised token.
        /// </summary>
        public string FormulAvarez = "", FinQuery = "", querySabet = "", ArzeshMoamelati = "";
        /// <summary>
        /// One SELECT per formula category. Each returns the same 15 columns in the same order
        /// (IdMohasebe, code_dy, Id, IdGabz, CodeZamin, Name, LastName, Code, Sarparast, NameTag,
        /// LastNameTag, CodeMelliTag, AddressTag, CodeAmKh, CodeAmOm), which UNION and
        /// BAllForward_Click's index-based reshaping both depend on.
        /// </summary>
        string queryAmOm = "", queryAmKh = "", queryParvane = "",
            queryAdavat = "", queryKhanevar = "", queryzamin = "", queryArzMArse = "",
            queryArzMAyan = "";
        string allformul;
        /// <summary>
        /// Tokens of the formula being processed, split on commas without trimming.
        /// </summary>
        string[] arrEn;
        /// <summary>
        /// Remaining date range of the formula walk. Reset moves TTarikhTa backwards after each
        /// method and sets both to empty to end the walk.
        /// </summary>
        string TTarikhAz, TTarikhTa;
        int i, j = 0;
        /// <summary>
        /// Value from ClsFunction.MaxId for this IdMohasebe. The SELECTs add it to ROW_NUMBER(), so
        /// with maxid 10 the candidate rows get Ids 11, 12, 13 and so on.
        /// </summary>
        string maxid;
        /// <summary>
        /// Candidate rows bound to Dg. BAllForward_Click reshapes this same table for its bulk
        /// insert. DgShowZirList declares a local of the same name, so its data never lands here.
        /// </summary>
        DataTable dt3 = new DataTable();
        /// <summary>
        /// After BAllForward_Click assigns it, this refers to the same DataTable as dt3, so its
        /// column changes alter dt3 too.
        /// </summary>
        DataTable dtnew = new DataTable();
        DataTable dt1 = new DataTable();
        /// <summary>
        /// IdGabz base computed by Reset and embedded in the candidate SELECTs. The insert handlers
        /// compute their own local value at insert time instead.
        /// </summary>
        string IdGabz;
        public Frm_AR_Mohasebe_Ashkhas()
        {
            // Must run before the column setup below, which adds columns to the grids it creates.
            InitializeComponent();
            // The grids' columns in the order their cells are read (their layouts are not in the source).
            foreach (string column in new[] { "LastName", "Name", "NameTag", "LastNameTag", "CodeMelliTag", "Code", "Sarparast", "AddressTag", "CodeZamin", "CodeAmOm", "CodeAmKh" })
                Dg.RootTable.Columns.Add(column).DataMember = column;
            // DgEntekhab cell 0 is Id, the sub-list key that BBack_Click deletes by. These names
            // match the aliases DgShowZirList selects.
            foreach (string column in new[] { "Id", "IdKanevar", "IdAfrad", "Code", "Sarparast", "NameTag", "LastNameTag", "CodeMelliTag", "AddressTag" })
                DgEntekhab.RootTable.Columns.Add(column).DataMember = column;
        }

        /// <summary>
        /// Reset reads Avarez, IdMohasebe and typeVisit, so they must be set on the instance before
        /// it is shown.
        /// </summary>
        private void Frm_AR_Mohasebe_Ashkhas_Shown(object sender, EventArgs e)
        {
            Reset();
        }

        /// <summary>
        /// Rebuilds the candidates, the selected list and the button states from the database, and
        /// every handler that changes the sub-list calls it afterwards. The Id and IdGabz offsets
        /// are computed first because every candidate SELECT built below embeds them.
        /// </summary>
        public void Reset()
        {
            maxid = ClsFunction.MaxId("Table_AR_Mohasebe_ZirList", "", "  and IdMohasebe='" + IdMohasebe + "'");
            // MAX without GROUP BY returns one row even when no rows match, holding NULL. The
            // empty string from that NULL makes Convert.ToInt32 throw, so the catch, not the else,
            // is what yields 1 on an empty table. A max of 41 gives IdGabz 42.
            dt1 = ClsFunction.FunQry(false,
              "select max(IdGabz) from Table_AR_Mohasebe_ZirList where code_dy='" + ClsFunction.code_dy + "' ");

            if (dt1.Rows.Count > 0)
            {
                try
                {
                    IdGabz = (Convert.ToInt32(dt1.Rows[0][0].ToString()) + 1).ToString();
                }
                catch
                {
                    IdGabz = "1";
                }
            }
            else
            {
                IdGabz = "1";
            }
            // Clears FinQuery and the per-category SELECTs so categories from an earlier run are
            // not unioned into this one.
            FormulAvarez = ""; queryAmOm = ""; queryAmKh = ""; queryParvane = ""; queryAdavat = ""; queryKhanevar = "";
            queryzamin = ""; queryArzMArse = ""; queryArzMAyan = ""; FinQuery = ""; ArzeshMoamelati = "";
            // With no charge selected, only Dg is cleared; DgEntekhab and the buttons keep their
            // previous state.
            if (Avarez == 0)
            {
                Dg.DataSource = null;
            }

            if (Avarez != 0)
            {
                DataTable dt = new DataTable();
                // NoeMablagh picks the branch. If no charge row matches, nothing below runs, so
                // neither grid nor the buttons are refreshed.
                dt = ClsFunction.FunQry(false, "select NoeMablagh from Table_AR_M_Avarez where code_dy='" + ClsFunction.code_dy + "' and Id='" + Avarez.ToString().Trim() + "'");
                if (dt.Rows.Count > 0)
                {
                    //++++++++++++++++ Start  Mablaghe sabet

                    if (dt.Rows[0]["NoeMablagh"].ToString().Trim() == "مبلغ ثابت دارد")
                    {
                        DataTable dt_sabet = new DataTable();
                        // Fixed-amount candidates: every household member in View_Khanevar for
                        // this code_dy whose (household, person) pair is not already in this
                        // calculation's sub-list. CodeZamin, CodeAmKh and CodeAmOm are all 0 here.
                        dt3 = ClsFunction.FunQry(false,

                              " select ('" + IdMohasebe + "') as IdMohasebe,('" + ClsFunction.code_dy + "') as code_dy,ROW_NUMBER() over(order by Id) + '" + maxid + "'  as Id ,ROW_NUMBER() over(order by Id)+ '" + IdGabz + "'  as IdGabz ,0 as CodeZamin, Id  as Name,CodeKhanevar as LastName,(cast (CodeKhanevar as nvarchar(10))+ cast (Id as nvarchar(10))) as Code,Sarparast,Name as NameTag,LastName as LastNameTag,CodeMelli as CodeMelliTag,Address  as AddressTag,0 as CodeAmKh,0 as CodeAmOm from View_Khanevar where NOT EXISTS (select Id from  Table_AR_Mohasebe_ZirList  where IdMohasebe='" + IdMohasebe + "' and  code_dy='" + ClsFunction.code_dy + "' and Table_AR_Mohasebe_ZirList.IdKanevar=View_Khanevar.CodeKhanevar and Table_AR_Mohasebe_ZirList.IdAfrad=View_Khanevar.Id ) and  code_dy='" + ClsFunction.code_dy + "' ");
                        Dg.DataSource = null;
                        if (dt3.Rows.Count > 0)
                            Dg.DataSource = dt3;

                        else
                        {
                            Dg.DataSource = null;
                        }
                    }
                    //++++++++++++++++ End  Mablaghe sabet

                    //+++++++++++++++++ Start mablaghe formuli

                    if (dt.Rows[0]["NoeMablagh"].ToString().Trim() == "محاسبه با فرمول")
                    {

                        #region visit_mode

                        // The range is read from the text boxes of Classfrm.SFrm_AR_Mohasebe. If
                        // either is empty the loop never runs, FinQuery stays empty and Dg is
                        // cleared below.
                        TTarikhAz = Classfrm.SFrm_AR_Mohasebe.TAzDate.Text.Trim();
                        TTarikhTa = Classfrm.SFrm_AR_Mohasebe.TTaDate.Text.Trim();
                        // Walks backwards in time. Each pass takes the latest calculation method
                        // that started by the to-date and hands its formula and covered sub-range
                        // to MohasebeAshkhas. It then either empties both dates to stop, or moves
                        // TTarikhTa to the day before that method began and queries again.
                        while (TTarikhAz != "" && TTarikhTa != "")
                        {

                            DataTable dt4 = new DataTable();
                            // Formulas of this charge whose method starts on or before TTarikhAz,
                            // or inside [TTarikhAz, TTarikhTa]. Rows are ordered by
                            // CodeAvarezNahve, and the last row is treated as the method in force.
                            // The inner method filter takes the charge code from the calculation
                            // form's TName.Tag.
                            dt4 = ClsFunction.FunQry(false,
                                "select FormulEn,(select DateEjra from Table_AR_M_Avarez_nahvemohasebe where Id=Table_AR_M_Avarez_Formul.CodeAvarezNahve and CodeAvarez=Table_AR_M_Avarez_Formul.CodeAvarez and code_dy='" + ClsFunction.code_dy + "') as dateEjra " +
                                        ",(select DateEtebar from Table_AR_M_Avarez_nahvemohasebe where Id=Table_AR_M_Avarez_Formul.CodeAvarezNahve and CodeAvarez=Table_AR_M_Avarez_Formul.CodeAvarez and code_dy='" + ClsFunction.code_dy + "') as dateEtebar " +
                                        "from Table_AR_M_Avarez_Formul where CodeAvarez='" + Avarez + "' and code_dy='" + ClsFunction.code_dy + "' and CodeAvarezNahve in " +
                                                                "(select Id from Table_AR_M_Avarez_nahvemohasebe where  CodeAvarez='" + Convert.ToString(Classfrm.SFrm_AR_Mohasebe.TName.Tag).Replace("'", "''") + "' and code_dy='" + ClsFunction.code_dy + "' " +
                                                                "and (( DateEjra<='" + TTarikhAz.Trim().Replace("'", "''") + "' " +
                                                                    ") or(DateEjra>='" + TTarikhAz.Trim().Replace("'", "''") + "' and DateEjra<='" + TTarikhTa.Trim().Replace("'", "''") + "'))" +
                                                                    " ) order by CodeAvarezNahve ");

                            if (dt4.Rows.Count > 0)
                            {
                                // The branches read the last row, not row i, and each branch that
                                // matches ends with break.
                                for (int i = 0; i <= dt4.Rows.Count - 1; i++)
                                {
                                    // Method with an end date: five cases compare its start
                                    // (dateEjra) and end (dateEtebar) with the remaining range.
                                    // Every date is first passed through
                                    // ClsFunction.ShamsiTomiladi and Convert.ToDateTime.
                                    if (dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString() != "")
                                    {
                                        #region if(dateetebar s-e )
                                        //اجرايش از شروع کوچک تر  و اعتبارش تا پايان بزرگ تر و  رنج بيشتر از بازه استعلام
                                        if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())) <= Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz))
                                            && Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString())) >= Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa)))
                                        {
                                            // Method spans the whole remaining range: one formula
                                            // covers all of it, and the walk ends.
                                            MohasebeAshkhas(TTarikhAz, TTarikhTa, dt4.Rows[dt4.Rows.Count - 1]["FormulEn"].ToString());
                                            TTarikhTa = "";
                                            TTarikhAz = "";
                                            break;
                                        }
                                        else if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())) <= Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz))
                                            && Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString())) < Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa))
                                            && Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString())) >= Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)))
                                        {
                                            // Method started by TTarikhAz but ends inside the
                                            // range: [TTarikhAz, dateEtebar] goes to
                                            // MohasebeAshkhas and the walk ends.
                                            MohasebeAshkhas(TTarikhAz, dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString(), dt4.Rows[dt4.Rows.Count - 1]["FormulEn"].ToString());
                                            TTarikhTa = "";
                                            TTarikhAz = "";
                                            break;
                                        }
                                        else if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())) < Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz))
                                            && Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString())) < Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa))
                                            && Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString())) < Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)))
                                        {
                                            // Method expired before the range starts: no formula
                                            // is added and the walk ends.
                                            TTarikhTa = "";
                                            TTarikhAz = "";
                                            break;
                                        }
                                        else if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())) > Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz))
                                           && Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString())) >= Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa)))
                                        {
                                            // Method starts inside the range and outlasts it, so
                                            // [dateEjra, TTarikhTa] goes to MohasebeAshkhas. The
                                            // next pass's query no longer returns this method,
                                            // because its start is now after the new to-date. For
                                            // a method starting on day 1 of month 7, the to-date
                                            // moves to the last day of month 6.
                                            MohasebeAshkhas(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString(), TTarikhTa, dt4.Rows[dt4.Rows.Count - 1]["FormulEn"].ToString());
                                            // The day before is computed in DateTime and turned
                                            // back into the form's date string through
                                            // MiladiToShamsi from its year, month and day.
                                            TTarikhTa = ClsFunction.MiladiToShamsi(Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Year.ToString(),
                                                                        Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Month.ToString(),
                                                                        Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Day.ToString());
                                            break;
                                        }
                                        else if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())) > Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz))
                                           && Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString())) < Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhTa)))
                                        {
                                            // Method both starts and ends inside the range:
                                            // [dateEjra, dateEtebar] goes to MohasebeAshkhas and
                                            // the to-date moves before dateEjra, as in the case
                                            // above.
                                            MohasebeAshkhas(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString(),
                                                dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString(),
                                                dt4.Rows[dt4.Rows.Count - 1]["FormulEn"].ToString());
                                            TTarikhTa = ClsFunction.MiladiToShamsi(Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Year.ToString(),
                                                Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Month.ToString(),
                                                Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Day.ToString());
                                            break;
                                        }
                                        #endregion
                                    }
                                    // Open-ended method: with no dateEtebar it reaches the
                                    // to-date, so only its start decides the case.
                                    if (dt4.Rows[dt4.Rows.Count - 1]["dateEtebar"].ToString() == "")
                                    {
                                        #region

                                        //اجرايش از شروع کوچک تر  و اعتبارش تا پايان بزرگ تر و  رنج بيشتر از بازه استعلام
                                        if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())) <= Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)))
                                        {
                                            // Started on or before TTarikhAz: it covers everything
                                            // left, so the walk ends.
                                            MohasebeAshkhas(TTarikhAz, TTarikhTa, dt4.Rows[dt4.Rows.Count - 1]["FormulEn"].ToString());
                                            TTarikhTa = "";
                                            TTarikhAz = "";
                                            break;
                                        }
                                        else if (Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())) >= Convert.ToDateTime(ClsFunction.ShamsiTomiladi(TTarikhAz)))
                                        {
                                            // Started after TTarikhAz: covers [dateEjra,
                                            // TTarikhTa], then the to-date steps back to the day
                                            // before dateEjra for the next pass.
                                            MohasebeAshkhas(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString(), TTarikhTa, dt4.Rows[dt4.Rows.Count - 1]["FormulEn"].ToString());
                                            TTarikhTa = ClsFunction.MiladiToShamsi(Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Year.ToString(),
                                                                        Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Month.ToString(),
                                                                        Convert.ToDateTime(ClsFunction.ShamsiTomiladi(dt4.Rows[dt4.Rows.Count - 1]["dateEjra"].ToString())).AddDays(-1).Day.ToString());
                                            break;
                                        }
                                        #endregion
                                    }
                                }
                            }
                            else
                            {
                                // No method applies to the rest of the range, so the walk stops
                                // with whatever FinQuery has gathered.
                                break;
                            }

                        }
                        // The outer query discards the inner Id and IdGabz. It groups on the
                        // descriptive columns, merging rows that several categories return for the
                        // same person, land and usage codes, and numbers Id and IdGabz again by
                        // Name. With maxid 10 and IdGabz 42, three merged rows get Ids 11 to 13
                        // and IdGabz 43 to 45.
                        if (FinQuery != "")
                        {
                            string tosql = "select ('" + IdMohasebe + "') as IdMohasebe,'" + ClsFunction.code_dy.ToString() + "' as code_dy,ROW_NUMBER() over(order by z.Name) + '" + maxid + "'  as Id ,ROW_NUMBER() over(order by z.Name) + '" + IdGabz + "'  as IdGabz,z.CodeZamin ,z.Name,z.LastName,z.Code,z.Sarparast,z.NameTag,z.LastNameTag,z.CodeMelliTag,z.AddressTag,z.CodeAmKh,z.CodeAmOm   from(" + FinQuery + ")as z GROUP BY z.CodeZamin,z.Name,z.NameTag,z.LastNameTag,z.CodeAmKh,z.LastName,z.Code,z.Sarparast,z.CodeMelliTag,z.AddressTag,z.CodeAmOm";
                            dt3 = ClsFunction.FunQry(false, tosql);
                            if (dt3.Rows.Count > 0)
                            {
                                Dg.DataSource = null;
                                Dg.DataSource = dt3;
                            }
                            else
                            {
                                Dg.DataSource = null;
                            }
                        }
                        if (FinQuery == "")
                        {
                            Dg.DataSource = null;
                        }
                        // Emptied so the next Reset starts a fresh union.
                        FinQuery = "";

                        #endregion visit_mode
                    }


                    //++++++++++++++++ End mablaghe formuli
                    DgShowZirList();

                    /////it form is for visit , please not insert values
                    if (typeVisit == 0)
                    {
                        DataTable tb = new DataTable();
                        tb = ClsFunction.FunQry(false,
                            "select Id from Table_AR_Mohasebe_ZirList  where code_dy='" + ClsFunction.code_dy + "' and IdMohasebe='" + IdMohasebe + "'  and MablaghAvarez<>0 ");
                        // Once any sub-list row of this calculation has a nonzero MablaghAvarez,
                        // removing rows is blocked, while adding stays possible.
                        if (tb.Rows.Count < 1)
                        {
                            BAllBack.Enabled = true;
                            BBack.Enabled = true;
                            DgEntekhab.Enabled = true;
                        }
                        else
                        {
                            BAllBack.Enabled = false;
                            BBack.Enabled = false;
                            DgEntekhab.Enabled = false;
                        }
                        BForward.Enabled = true;
                        BAllForward.Enabled = true;
                        Dg.Enabled = true;
                    }
                    // View mode disables all four move buttons but not Dg, which is why
                    // Dg_DoubleClick checks typeVisit itself.
                    if (typeVisit == 1)
                    {
                        BAllBack.Enabled = false;
                        BBack.Enabled = false;
                        BForward.Enabled = false;
                        BAllForward.Enabled = false;
                    }
                }
            }
        }

        //نام توابع باید در اين قسمت و با نام فرمول تطابق داشته باشد و فرمول های اضافه و حذف شده بايد هماهنگ شوند
        #region Tavabe
        public void MohasebeAshkhas(string DateShoro, string Datepayan, string formul)
        {

            // Split(',') keeps surrounding spaces and Contains compares exactly, including case.
            // So "Khanevar1, Zamin1" yields " Zamin1", which matches no token. The category fields
            // keep their values across calls within one Reset, so a later call appends earlier
            // categories again, and the outer GROUP BY in Reset merges the repeats.
            arrEn = formul.Split(',');
            //‍Start گزينشي


            if (arrEn.Contains("Khanevar1") || arrEn.Contains("Khanevar2") || arrEn.Contains("Zamin1") ||
                                               arrEn.Contains("Zamin2") || arrEn.Contains("Zamin3") ||
                                               arrEn.Contains("Adavat1") || arrEn.Contains("ParvaneKasb1") ||
                                               arrEn.Contains("AmKhosusi1") || arrEn.Contains("AmKhosusi2") ||
                                               arrEn.Contains("AmKhosusi3") || arrEn.Contains("AmOmumi1") ||
                                               arrEn.Contains("AmOmumi2") || arrEn.Contains("AmOmumi3") ||
                                               arrEn.Contains("AMoamelati1") || arrEn.Contains("Amoamelati2"))
            {
                //مخدوم کسب
                if (arrEn.Contains("Khanevar1") || arrEn.Contains("Khanevar2"))
                {
                    // Household tokens: every member not yet in the sub-list for this calculation,
                    // with CodeZamin 0 and no usage codes. The text matches the fixed-amount
                    // SELECT in Reset.
                    queryKhanevar = " select ('" + IdMohasebe + "') as IdMohasebe,('" + ClsFunction.code_dy + "') as code_dy,ROW_NUMBER() over(order by Id) + '" + maxid + "'  as Id ,ROW_NUMBER() over(order by Id)+ '" + IdGabz + "'  as IdGabz ,0 as CodeZamin, Id  as Name,CodeKhanevar as LastName,(cast (CodeKhanevar as nvarchar(10))+ cast (Id as nvarchar(10))) as Code,Sarparast,Name as NameTag,LastName as LastNameTag,CodeMelli as CodeMelliTag,Address  as AddressTag,0 as CodeAmKh,0 as CodeAmOm from View_Khanevar where NOT EXISTS (select Id from  Table_AR_Mohasebe_ZirList  where IdMohasebe='" + IdMohasebe + "' and  code_dy='" + ClsFunction.code_dy + "' and Table_AR_Mohasebe_ZirList.IdKanevar=View_Khanevar.CodeKhanevar and Table_AR_Mohasebe_ZirList.IdAfrad=View_Khanevar.Id ) and  code_dy='" + ClsFunction.code_dy + "' ";
                }
                //عوارض ادوات
                if (arrEn.Contains("Adavat1"))
                {
                    // Adavat1: CodeZamin -1 marks a row not tied to land, and IdAavat goes into
                    // CodeAmOm. The existing-row check matches on CodeZamin -1 plus that code, so
                    // a person can appear once per tool id.
                    queryAdavat = "select ('" + IdMohasebe + "') as IdMohasebe,('" + ClsFunction.code_dy + "') as code_dy,ROW_NUMBER() over(order by Id) + '" + maxid + "' as Id ,ROW_NUMBER() over(order by Id) + '" + IdGabz + "' as IdGabz ,-1 as CodeZamin,Id as Name,CodeKhanevar as LastName,(cast (CodeKhanevar as nvarchar(10))+ cast (Id as nvarchar(10))) as Code, Sarparast,Name As NameTag , LastName  As LastNameTag ,CodeMelli As CodeMelliTag,Address as AddressTag , 0 as CodeAmKh,IdAavat as CodeAmOm from View_Khanevae_Adavat where NOT EXISTS (select Id from  Table_AR_Mohasebe_ZirList  where IdMohasebe='" + IdMohasebe + "' and  code_dy='" + ClsFunction.code_dy + "' and CodeZamin='-1'  and Table_AR_Mohasebe_ZirList.CodeAmOm=View_Khanevae_Adavat.IdAavat and Table_AR_Mohasebe_ZirList.IdKanevar=View_Khanevae_Adavat.CodeKhanevar and Table_AR_Mohasebe_ZirList.IdAfrad=View_Khanevae_Adavat.Id ) and code_dy='" + ClsFunction.code_dy + "'";
                }
                //مخدوم پروانه کسب
                if (arrEn.Contains("ParvaneKasb1"))
                {
                    // ParvaneKasb1: CodeZamin -1 again, with IdParvane in CodeAmKh. Existing rows
                    // are matched on CodeZamin -1 plus that code, so each IdParvane gives its own
                    // row per person.
                    queryParvane = " select ('" + IdMohasebe + "') as IdMohasebe,('" + ClsFunction.code_dy + "') as code_dy,ROW_NUMBER() over(order by Id) + '" + maxid + "'  as Id ,ROW_NUMBER() over(order by Id) + '" + IdGabz + "'  as IdGabz ,-1 as CodeZamin,Id as Name,CodeKhanevar as LastName,(cast (CodeKhanevar as nvarchar(10))+ cast (Id as nvarchar(10))) as Code, Sarparast,Name As NameTag , LastName  As LastNameTag , CodeMelli As CodeMelliTag,Address  as AddressTag,IdParvane as CodeAmKh,0 as CodeAmOm from   View_Khanevar_Parvane where NOT EXISTS (select Id from  Table_AR_Mohasebe_ZirList  where IdMohasebe='" + IdMohasebe + "' and  code_dy='" + ClsFunction.code_dy + "' and CodeZamin='-1' and Table_AR_Mohasebe_ZirList.CodeAmKh=View_Khanevar_Parvane.IdParvane and Table_AR_Mohasebe_ZirList.IdKanevar=View_Khanevar_Parvane.CodeKhanevar and Table_AR_Mohasebe_ZirList.IdAfrad=View_Khanevar_Parvane.Id  ) and code_dy='" + ClsFunction.code_dy + "'";

                }
                //کاربري عمومي
                if (arrEn.Contains("AmOmumi1") || arrEn.Contains("AmOmumi2") || arrEn.Contains("AmOmumi3"))
                {
                    // AmOmumi tokens: rows carry the view's CodeZamin and put IdAm in CodeAmOm.
                    // The existing-row check skips -1 rows, so an Adavat row with the same
                    // CodeAmOm does not hide this one.
                    queryAmOm = "select ('" + IdMohasebe + "') as IdMohasebe,('" + ClsFunction.code_dy + "') as code_dy,ROW_NUMBER() over(order by Id) + '" + maxid + "'  as Id ,ROW_NUMBER() over(order by Id) + '" + IdGabz + "'  as IdGabz ,CodeZamin as CodeZamin,Id as Name, CodeKhanevar As LastName, (cast (CodeKhanevar as nvarchar(10))+ cast (Id as nvarchar(10))) as Code , Sarparast, Name As NameTag , LastName  As LastNameTag , CodeMelli As CodeMelliTag , Address as AddressTag , 0 as CodeAmKh,IdAm as CodeAmOm from View_Khanevar_Zamin_AmOm where code_dy='" + ClsFunction.code_dy + "'  and NOT EXISTS(select Id  from Table_AR_Mohasebe_ZirList  where IdMohasebe='" + IdMohasebe + "'  and code_dy='" + ClsFunction.code_dy + "'  and Table_AR_Mohasebe_ZirList.CodeAmOm=View_Khanevar_Zamin_AmOm.IdAm and Table_AR_Mohasebe_ZirList.IdKanevar=View_Khanevar_Zamin_AmOm.CodeKhanevar and Table_AR_Mohasebe_ZirList.IdAfrad=View_Khanevar_Zamin_AmOm.Id  and CodeZamin<>'-1')  ";
                }
                //کاربري زمين
                if (arrEn.Contains("Zamin1") || arrEn.Contains("Zamin2") || arrEn.Contains("Zamin3"))
                {
                    // Zamin tokens: one row per land Id, taking the person and household ids from
                    // the view's NameTag and LastNameTag. Existing rows are matched on land,
                    // person and household.
                    queryzamin = "   select ('" + IdMohasebe + "') as IdMohasebe,('" + ClsFunction.code_dy + "') as code_dy,ROW_NUMBER() over(order by Id) + '" + maxid + "'  as Id ,ROW_NUMBER() over(order by Id) + '" + IdGabz + "' as IdGabz ,Id as CodeZamin,NameTag as Name,LastNameTag as LastName,(cast (LastNameTag as nvarchar(10))+ cast (NameTag as nvarchar(10))) as Code, Sarparast,Name As NameTag , LastName  As LastNameTag ,CodeMelli  As CodeMelliTag ,Address as AddressTag ,0 as CodeAmKh,0 as CodeAmOm from View_Khanevar_Zamin  where   NOT EXISTS (select Id from  Table_AR_Mohasebe_ZirList  where IdMohasebe='" + IdMohasebe + "' and  code_dy='" + ClsFunction.code_dy + "' and Table_AR_Mohasebe_ZirList.IdKanevar=View_Khanevar_Zamin.LastNameTag and Table_AR_Mohasebe_ZirList.IdAfrad=View_Khanevar_Zamin.NameTag and Table_AR_Mohasebe_ZirList.CodeZamin=View_Khanevar_Zamin.Id) and code_dy='" + ClsFunction.code_dy + "'";
                }
                //عوارض عمومي
                if (arrEn.Contains("AMoamelati1"))
                {
                    // AMoamelati1 builds the same SELECT text as the Zamin tokens.
                    queryArzMArse = "   select ('" + IdMohasebe + "') as IdMohasebe,('" + ClsFunction.code_dy + "') as code_dy,ROW_NUMBER() over(order by Id) + '" + maxid + "'  as Id ,ROW_NUMBER() over(order by Id) + '" + IdGabz + "' as IdGabz ,Id as CodeZamin,NameTag as Name,LastNameTag as LastName,(cast (LastNameTag as nvarchar(10))+ cast (NameTag as nvarchar(10))) as Code, Sarparast ,Name As NameTag , LastName  As LastNameTag ,CodeMelli  As CodeMelliTag ,Address as AddressTag ,0 as CodeAmKh,0 as CodeAmOm from View_Khanevar_Zamin  where   NOT EXISTS (select Id from  Table_AR_Mohasebe_ZirList  where IdMohasebe='" + IdMohasebe + "' and  code_dy='" + ClsFunction.code_dy + "' and Table_AR_Mohasebe_ZirList.IdKanevar=View_Khanevar_Zamin.LastNameTag and Table_AR_Mohasebe_ZirList.IdAfrad=View_Khanevar_Zamin.NameTag and Table_AR_Mohasebe_ZirList.CodeZamin=View_Khanevar_Zamin.Id) and code_dy='" + ClsFunction.code_dy + "'";
                }
                //کاربري خصوصي
                if (arrEn.Contains("AmKhosusi1") || arrEn.Contains("AmKhosusi2") || arrEn.Contains("AmKhosusi3"))
                {
                    // AmKhosusi tokens: one row per CodeAmKh, carrying the land's address
                    // (AddressZamin). The existing-row check skips -1 rows.
                    queryAmKh = "select ('" + IdMohasebe + "') as IdMohasebe,('" + ClsFunction.code_dy + "') as code_dy,ROW_NUMBER() over(order by IdFard) + '" + maxid + "'  as Id ,ROW_NUMBER() over(order by IdFard) + '" + IdGabz + "'  as IdGabz ,CodeZamin as CodeZamin,IdFard  as Name,CodeKhanevar As LastName, (cast (CodeKhanevar as nvarchar(10))+ cast (IdFard as nvarchar(10)))  as Code ,  Sarparast,Name As NameTag ,LastName  As LastNameTag , CodeMelli  As CodeMelliTag ,AddressZamin as AddressTag , CodeAmKh as CodeAmKh,0 as CodeAmOm from View_Khanevar_Zamin_AmKh_AmOm where  NOT EXISTS (select Id from  Table_AR_Mohasebe_ZirList  where IdMohasebe='" + IdMohasebe + "' and  code_dy='" + ClsFunction.code_dy + "' and Table_AR_Mohasebe_ZirList.IdKanevar=View_Khanevar_Zamin_AmKh_AmOm.CodeKhanevar and Table_AR_Mohasebe_ZirList.IdAfrad=View_Khanevar_Zamin_AmKh_AmOm.IdFard and Table_AR_Mohasebe_ZirList.CodeAmKh=View_Khanevar_Zamin_AmKh_AmOm.CodeAmKh and CodeZamin<>'-1') and code_dy='" + ClsFunction.code_dy + "'";
                }
                //عوارض ماهيانه
                if (arrEn.Contains("Amoamelati2"))
                {
                    // Amoamelati2 builds the same SELECT text as the AmKhosusi tokens.
                    queryArzMAyan = "select ('" + IdMohasebe + "') as IdMohasebe,('" + ClsFunction.code_dy + "') as code_dy,ROW_NUMBER() over(order by IdFard) + '" + maxid + "'  as Id ,ROW_NUMBER() over(order by IdFard) + '" + IdGabz + "'  as IdGabz ,CodeZamin as CodeZamin,IdFard  as Name,CodeKhanevar As LastName, (cast (CodeKhanevar as nvarchar(10))+ cast (IdFard as nvarchar(10)))  as Code ,  Sarparast,Name As NameTag ,LastName  As LastNameTag , CodeMelli  As CodeMelliTag ,AddressZamin as AddressTag , CodeAmKh as CodeAmKh,0 as CodeAmOm from View_Khanevar_Zamin_AmKh_AmOm where  NOT EXISTS (select Id from  Table_AR_Mohasebe_ZirList  where IdMohasebe='" + IdMohasebe + "' and  code_dy='" + ClsFunction.code_dy + "' and Table_AR_Mohasebe_ZirList.IdKanevar=View_Khanevar_Zamin_AmKh_AmOm.CodeKhanevar and Table_AR_Mohasebe_ZirList.IdAfrad=View_Khanevar_Zamin_AmKh_AmOm.IdFard and Table_AR_Mohasebe_ZirList.CodeAmKh=View_Khanevar_Zamin_AmKh_AmOm.CodeAmKh and CodeZamin<>'-1') and code_dy='" + ClsFunction.code_dy + "'";
                }
            }
            else
            {

                #region مبلغ ثابت
                // No recognised token: fall back to every household member, as the fixed-amount
                // branch does.
                querySabet = " select ('" + IdMohasebe + "') as IdMohasebe,('" + ClsFunction.code_dy + "') as code_dy,ROW_NUMBER() over(order by Id) + '" + maxid + "'  as Id ,ROW_NUMBER() over(order by Id)+ '" + IdGabz + "'  as IdGabz ,0 as CodeZamin, Id  as Name,CodeKhanevar as LastName,(cast (CodeKhanevar as nvarchar(10))+ cast (Id as nvarchar(10))) as Code,Sarparast,Name as NameTag,LastName as LastNameTag,CodeMelli as CodeMelliTag,Address  as AddressTag,0 as CodeAmKh,0 as CodeAmOm from View_Khanevar where NOT EXISTS (select Id from  Table_AR_Mohasebe_ZirList  where IdMohasebe='" + IdMohasebe + "' and  code_dy='" + ClsFunction.code_dy + "' and Table_AR_Mohasebe_ZirList.IdKanevar=View_Khanevar.CodeKhanevar and Table_AR_Mohasebe_ZirList.IdAfrad=View_Khanevar.Id ) and  code_dy='" + ClsFunction.code_dy + "' ";
                #endregion
            }



            //End Gozinshi
            //------------------------------------  Start  Gozinshi
            if (querySabet.Trim() != "" && FinQuery.Trim() != "")
                FinQuery = FinQuery + " union " + querySabet;
            // Together with the check above, the first non-empty part starts FinQuery and each
            // later one is added after " union ". Household plus land parts give " <household>
            // union <land>".
            if (querySabet.Trim() != "" && FinQuery.Trim() == "")
                FinQuery = FinQuery + " " + querySabet;



            // Parts are appended in a fixed order: household, land, tools, licence, private usage,
            // public usage, then the two Moamelati parts. Because UNION ignores order and the
            // outer query groups and renumbers, this order does not change the candidates.
            if (queryKhanevar.Trim() != "" && FinQuery.Trim() != "")
                FinQuery = FinQuery + " union " + queryKhanevar;
            if (queryKhanevar.Trim() != "" && FinQuery.Trim() == "")
                FinQuery = FinQuery + " " + queryKhanevar;



            if (queryzamin.Trim() != "" && FinQuery.Trim() != "")
                FinQuery = FinQuery + " union " + queryzamin;
            if (queryzamin.Trim() != "" && FinQuery.Trim() == "")
                FinQuery = FinQuery + " " + queryzamin;

            if (queryAdavat.Trim() != "" && FinQuery.Trim() != "")
                FinQuery = FinQuery + " union " + queryAdavat;
            if (queryAdavat.Trim() != "" && FinQuery.Trim() == "")
                FinQuery = FinQuery + " " + queryAdavat;

            if (queryParvane.Trim() != "" && FinQuery.Trim() != "")
                FinQuery = FinQuery + " union " + queryParvane;
            if (queryParvane.Trim() != "" && FinQuery.Trim() == "")
                FinQuery = FinQuery + " " + queryParvane;

            if (queryAmKh.Trim() != "" && FinQuery.Trim() != "")
                FinQuery = FinQuery + " union " + queryAmKh;
            if (queryAmKh.Trim() != "" && FinQuery.Trim() == "")
                FinQuery = FinQuery + queryAmKh;

            if (queryAmOm.Trim() != "" && FinQuery.Trim() != "")
                FinQuery = FinQuery + " union " + queryAmOm;
            if (queryAmOm.Trim() != "" && FinQuery.Trim() == "")
                FinQuery = FinQuery + " " + queryAmOm;


            if (queryArzMArse.Trim() != "" && FinQuery.Trim() != "")
                FinQuery = FinQuery + "  union " + queryArzMArse;
            if (queryArzMArse.Trim() != "" && FinQuery.Trim() == "")
                FinQuery = FinQuery + " " + queryArzMArse;

            if (queryArzMAyan.Trim() != "" && FinQuery.Trim() != "")
                FinQuery = FinQuery + "  union " + queryArzMAyan;
            if (queryArzMAyan.Trim() != "" && FinQuery.Trim() == "")
                FinQuery = FinQuery + " " + queryArzMAyan;



        }



        //End Gozinshi

        //------------------------------------  End    Gozinshi 
        #endregion

        public void DgShowZirList()
        {
            DataTable dt3 = new DataTable();
            // Selected rows come from View_Khanevar_RizMohasebat, aliased to DgEntekhab's column
            // names. IdRiz becomes Id, the value BBack_Click deletes by.
            dt3 = ClsFunction.FunQry(false, "select CodeKhanevar as IdKanevar,Id as IdAfrad,IdRiz as Id,(cast (CodeKhanevar as nvarchar(10))+ cast (Id as nvarchar(10))) as Code, Sarparast,Name  As NameTag , LastName As LastNameTag ,CodeMelli As CodeMelliTag ,Address as AddressTag " +
            "from View_Khanevar_RizMohasebat  where  code_dy='" + ClsFunction.code_dy + "' and IdMohasebe='" + IdMohasebe + "'");
            // No selected rows unbinds the grid instead of binding an empty table.
            if (dt3.Rows.Count > 0)
                DgEntekhab.DataSource = dt3;
            else
            {
                DgEntekhab.DataSource = null;
            }
        }

        private void BBack_Click(object sender, EventArgs e)
        {
            // Deletes only the current DgEntekhab row of this calculation, by the Id in cell 0.
            // Reset then reloads both grids, and the person reappears among the candidates because
            // the NOT EXISTS checks no longer exclude them.
            if (DgEntekhab.DataSource != null)
            {
                ClsFunction.FunQry(false, "delete from  Table_AR_Mohasebe_ZirList where code_dy='" + ClsFunction.code_dy + "' and IdMohasebe='" +
                                                    IdMohasebe + "' and Id='" +
                                                    DgEntekhab.CurrentRow.Cells[0].Value.ToString().Replace("'", "''") + "'");
                Reset();
            }
        }

        private void BForward_Click(object sender, EventArgs e)
        {
            // The empty catch swallows any error from here on, including a missing current row or
            // a failed insert, and the grids then stay as they were.
            try
            {
                if (Dg.DataSource != null)
                {
                    // Cells 0 and 1 are the LastName and Name columns, which the candidate SELECTs
                    // fill with the household code and the person Id. Both are required for the
                    // insert.
                    if (Dg.CurrentRow.Cells[1].Value.ToString() != "" && Dg.CurrentRow.Cells[1].Value.ToString() != null &&
                        Dg.CurrentRow.Cells[0].Value.ToString() != "" && Dg.CurrentRow.Cells[0].Value.ToString() != null)
                    {
                        // Address and the three codes get defaults, an empty address and 0 for the
                        // codes, so the ToString calls in the insert do not fail on null.
                        if (Dg.CurrentRow.Cells[7].Value == null) Dg.CurrentRow.Cells[7].Value = "";
                        if (Dg.CurrentRow.Cells[8].Value == null) Dg.CurrentRow.Cells[8].Value = "0";
                        if (Dg.CurrentRow.Cells[9].Value == null) Dg.CurrentRow.Cells[9].Value = "0";
                        if (Dg.CurrentRow.Cells[10].Value == null) Dg.CurrentRow.Cells[10].Value = "0";
                        DataTable dt2 = new DataTable();
                        // Recomputed into a local that shadows the field, so the value reflects
                        // rows inserted since the last Reset. The field is not read in this
                        // method.
                        dt2 = ClsFunction.FunQry(false,
                          "select max(IdGabz) from Table_AR_Mohasebe_ZirList where code_dy='" + ClsFunction.code_dy + "' ");
                        string IdGabz;
                        if (dt2.Rows.Count > 0)
                        {
                            try
                            {
                                IdGabz = (Convert.ToInt32(dt2.Rows[0][0].ToString()) + 1).ToString();
                            }
                            catch
                            {
                                IdGabz = "1";
                            }
                        }
                        else
                        {
                            IdGabz = "1";
                        }
                        // Cells map to columns as IdAfrad from 1, IdKanevar from 0, Address from
                        // 7, CodeZamin from 8, CodeAmOm from 9 and CodeAmKh from 10. Amounts start
                        // at 0, and DateDaryaft and FishDaryaft are empty. Id comes from
                        // ClsFunction.MaxId at insert time, not from the candidate row.
                        ClsFunction.FunQry(false,
                            "insert into Table_AR_Mohasebe_ZirList (IdGabz,Id,code_dy,IdSalMali,IdMohasebe,IdAfrad,IdKanevar,Address,CodeZamin,CodeAmOm,CodeAmKh,MablaghAvarez,BedehiGabli,TalabGabli,Moavaghe,Takhfif,DateDaryaft,FishDaryaft) values('"
                                                        + IdGabz.Trim() + "','"
                                                        + ClsFunction.MaxId("Table_AR_Mohasebe_ZirList", "", "  and IdMohasebe='" + IdMohasebe + "'") + "','"
                                                        + ClsFunction.code_dy + "','"
                                                        + ClsFunction.IdSalmali + "','"
                                                        + IdMohasebe + "','"
                                                        + Dg.CurrentRow.Cells[1].Value.ToString().Replace("'", "''") + "','"
                                                        + Dg.CurrentRow.Cells[0].Value.ToString().Replace("'", "''") + "','"
                                                        + Dg.CurrentRow.Cells[7].Value.ToString().Replace("'", "''") + "','"
                                                        + Dg.CurrentRow.Cells[8].Value.ToString().Replace("'", "''") + "','"
                                                        + Dg.CurrentRow.Cells[9].Value.ToString().Replace("'", "''") + "','"
                                                        + Dg.CurrentRow.Cells[10].Value.ToString().Replace("'", "''") + "',0,0,0,0,0,'','') ");
                        // Reload moves the inserted person from the candidates to the selected
                        // grid.
                        Reset();
                    }

                }
            }
            catch
            {
            }

        }

        private void BAllForward_Click(object sender, EventArgs e)
        {
            try
            {
                if (Dg.DataSource != null)
                {

                    // Assignment shares the table rather than copying it, so the steps below
                    // reshape dt3, the table bound to Dg. Reset rebinds Dg afterwards.
                    dtnew = dt3;

                    try
                    {
                        // Removing from the highest index down keeps lower indices stable.
                        // CodeMelliTag, LastNameTag, NameTag, Sarparast and Code are dropped, and
                        // AddressTag moves from 12 to 7, CodeAmKh from 13 to 8 and CodeAmOm from
                        // 14 to 9.
                        dtnew.Columns.RemoveAt(11);
                        dtnew.Columns.RemoveAt(10);
                        dtnew.Columns.RemoveAt(9);
                        dtnew.Columns.RemoveAt(8);
                        dtnew.Columns.RemoveAt(7);
                        // Added columns take indices 10 to 17 in the order added, all
                        // string-typed, and are filled row by row below.
                        dtnew.Columns.Add("DateDaryaft");
                        dtnew.Columns.Add("IdSalMali");

                        dtnew.Columns.Add("MablaghAvarez");
                        dtnew.Columns.Add("BedehiGabli");
                        dtnew.Columns.Add("TalabGabli");
                        dtnew.Columns.Add("Moavaghe");
                        dtnew.Columns.Add("Takhfif");
                        dtnew.Columns.Add("FishDaryaft");
                        foreach (DataRow row in dtnew.Rows)
                        {
                            // Each row gets the current IdSalmali, zero amounts and empty
                            // DateDaryaft and FishDaryaft, the same values the single-row insert
                            // writes.
                            row["DateDaryaft"] = "";
                            row["IdSalMali"] = ClsFunction.IdSalmali.ToString();
                            row["MablaghAvarez"] = "0";
                            row["BedehiGabli"] = "0";
                            row["TalabGabli"] = "0";
                            row["Moavaghe"] = "0";
                            row["Takhfif"] = "0";
                            row["FishDaryaft"] = "";
                        }

                        // Renames turn SELECT aliases into sub-list column names: Name at 5
                        // becomes IdAfrad, LastName at 6 becomes IdKanevar and AddressTag at 7
                        // becomes Address. The other renames assign names the columns already
                        // have.
                        dtnew.Columns[4].ColumnName = "CodeZamin";
                        dtnew.Columns[5].ColumnName = "IdAfrad";
                        dtnew.Columns[6].ColumnName = "IdKanevar";
                        dtnew.Columns[7].ColumnName = "Address";
                        dtnew.Columns[9].ColumnName = "CodeAmOm";
                        dtnew.Columns[8].ColumnName = "CodeAmKh";

                        dtnew.Columns[10].ColumnName = "DateDaryaft";
                        dtnew.Columns[11].ColumnName = "IdSalMali";
                        dtnew.Columns[12].ColumnName = "MablaghAvarez";
                        dtnew.Columns[13].ColumnName = "BedehiGabli";
                        dtnew.Columns[14].ColumnName = "TalabGabli";
                        dtnew.Columns[15].ColumnName = "Moavaghe";
                        dtnew.Columns[16].ColumnName = "Takhfif";
                    }
                    catch { }

                    // Every column is mapped to the destination column of the same name, so each
                    // name left in dtnew must exist in Table_AR_Mohasebe_ZirList. KeepIdentity
                    // makes the copy write the Id values computed by the SELECT even if Id is an
                    // identity column.
                    using (SqlBulkCopy copy = new SqlBulkCopy(Fensaro.set_data.constring, SqlBulkCopyOptions.KeepIdentity))
                    {
                        foreach (DataColumn col in dtnew.Columns)
                        {
                            copy.ColumnMappings.Add(col.ColumnName, col.ColumnName);

                        }
                        // Timeout for the whole copy, in seconds, so 600 is ten minutes.
                        copy.BulkCopyTimeout = 600;
                        copy.DestinationTableName = " Table_AR_Mohasebe_ZirList";
                        copy.WriteToServer(dtnew);
                    }
                }
                // Runs even when Dg had no data. A failure anywhere above skips it, and the empty
                // catch hides the error.
                Reset();
            }
            catch
            {
            }
        }

        private void BAllBack_Click(object sender, EventArgs e)
        {
            // Deletes every sub-list row of this calculation for this code_dy. After Reset, all of
            // those people show again as candidates.
            ClsFunction.FunQry(false, "delete from  Table_AR_Mohasebe_ZirList where code_dy='" + ClsFunction.code_dy +
                                                "' and  IdMohasebe='" + IdMohasebe + "'");
            Reset();
        }

        private void Frm_AR_Mohasebe_Ashkhas_FormClosing(object sender, FormClosingEventArgs e)
        {
            // Zeroing Avarez and IdMohasebe means that if this instance is shown again without the
            // caller setting them, Reset only clears Dg.
            FinQuery = ""; Avarez = 0; IdMohasebe = 0; FormulAvarez = "";
            queryAmOm = ""; queryAmKh = ""; queryParvane = ""; queryAdavat = ""; queryKhanevar = "";
            queryzamin = ""; querySabet = ""; FinQuery = ""; ArzeshMoamelati = "";
            Dg.DataSource = null;
            DgEntekhab.DataSource = null;
        }

        private void Dg_DoubleClick(object sender, EventArgs e)
        {
            try
            {
                // Does the same insert as BForward_Click. Reset does not disable Dg in view mode,
                // so this guard is what blocks inserting there.
                if (typeVisit == 1)
                {
                    return;
                }

                if (Dg.DataSource != null)
                {
                    if (Dg.CurrentRow.Cells[1].Value.ToString() != "" && Dg.CurrentRow.Cells[1].Value.ToString() != null &&
                        Dg.CurrentRow.Cells[0].Value.ToString() != "" && Dg.CurrentRow.Cells[0].Value.ToString() != null)
                    {
                        if (Dg.CurrentRow.Cells[7].Value == null) Dg.CurrentRow.Cells[7].Value = "";
                        if (Dg.CurrentRow.Cells[8].Value == null) Dg.CurrentRow.Cells[8].Value = "0";
                        if (Dg.CurrentRow.Cells[9].Value == null) Dg.CurrentRow.Cells[9].Value = "0";
                        if (Dg.CurrentRow.Cells[10].Value == null) Dg.CurrentRow.Cells[10].Value = "0";
                        DataTable dt2 = new DataTable();
                        dt2 = ClsFunction.FunQry(false,
                          "select max(IdGabz) from Table_AR_Mohasebe_ZirList where code_dy='" + ClsFunction.code_dy + "'");
                        string IdGabz;
                        if (dt2.Rows.Count > 0)
                        {
                            try
                            {
                                IdGabz = (Convert.ToInt32(dt2.Rows[0][0].ToString()) + 1).ToString();
                            }
                            catch
                            {
                                IdGabz = "1";
                            }
                        }
                        else
                        {
                            IdGabz = "1";
                        }
                        ClsFunction.FunQry(false,
                            "insert into Table_AR_Mohasebe_ZirList (IdGabz,Id,code_dy,IdSalMali,IdMohasebe,IdAfrad,IdKanevar,Address,CodeZamin,CodeAmOm,CodeAmKh,MablaghAvarez,BedehiGabli,TalabGabli,Moavaghe,Takhfif,DateDaryaft,FishDaryaft) values('"
                                                        + IdGabz.Trim() + "','"
                                                        + ClsFunction.MaxId("Table_AR_Mohasebe_ZirList", "", " and IdMohasebe='" + IdMohasebe + "'") + "','"
                                                        + ClsFunction.code_dy + "','"
                                                        + ClsFunction.IdSalmali + "','"
                                                        + IdMohasebe + "','"
                                                        + Dg.CurrentRow.Cells[1].Value.ToString().Replace("'", "''") + "','"
                                                        + Dg.CurrentRow.Cells[0].Value.ToString().Replace("'", "''") + "','"
                                                        + Dg.CurrentRow.Cells[7].Value.ToString().Replace("'", "''") + "','"
                                                        + Dg.CurrentRow.Cells[8].Value.ToString().Replace("'", "''") + "','"
                                                        + Dg.CurrentRow.Cells[9].Value.ToString().Replace("'", "''") + "','"
                                                        + Dg.CurrentRow.Cells[10].Value.ToString().Replace("'", "''") + "',0,0,0,0,0,'','') ");
                        // Reset reloads the selected grid as well, but only when the charge's row
                        // is found.
                        DgShowZirList();
                        Reset();
                    }
                }
            }
            catch
            {
            }
        }

        private void Frm_AR_Mohasebe_Ashkhas_KeyDown(object sender, KeyEventArgs e)
        {
            // KeyPreview is set in InitializeComponent, so Escape reaches the form even while a
            // grid has focus.
            if (e.KeyCode == Keys.Escape)
                Close();
        }
    }

}
