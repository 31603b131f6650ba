using System;
using System.Configuration;
using System.Data;
using System.Data.SqlClient;
using System.Globalization;

namespace Bravara
{
    /// <summary>
    /// Bravara's shared state and helpers (the counterpart of SelbeTo's and calriro's ClsFunction):
    /// the chosen village (code_dy "a/sh/b/da/dy", its parts and name) and fiscal year, which Fensaro's
    /// and calriro's village and year pickers fill; the company connection; queries, Shamsi dates,
    /// next record ids and the audit trail.
    /// </summary>
    public static class ClsFunction
    {
        public static string code_dy = "";
        /// <summary>The village's own code (the last part of code_dy).</summary>
        public static string code_dya = "";
        public static string code_a = "";
        public static string code_sh = "";
        public static string code_b = "";
        public static string code_da = "";
        public static string Name_dy = "";
        public static string IdSalmali = "";
        public static string NameSalmali = "";
        public static string IdKarbar = "";
        /// <summary>True while the main window is shown from the village or year picker.</summary>
        public static bool frmShow;
        /// <summary>True when permits live in the online database (ConEnternet).</summary>
        public static bool ParvaneInInternet;

        // Report filter texts that the levy report forms pass to one another.
        public static string s2 = "", s12 = "", ss12 = "", ss22 = "", m2 = "", m12 = "", e12 = "", g2 = "", noe2 = "", ch2 = "", IDP2 = "";

        /// <summary>The company database: the connection Fensaro holds open.</summary>
        public static SqlConnection con
        {
            get { return FensaroCon(); }
        }

        // Apart, so that Fensaro is loaded only when its connection is asked for.
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.NoInlining)]
        private static SqlConnection FensaroCon()
        {
            return Fensaro.set_data.con;
        }

        private static SqlConnection conEnternet;

        /// <summary>
        /// The online permit database. Its connection string is the appSettings entry
        /// "Bravara.ConEnternet"; without one it is the company database.
        /// </summary>
        public static SqlConnection ConEnternet
        {
            get
            {
                if (conEnternet == null)
                {
                    string cs = ConfigurationManager.AppSettings["Bravara.ConEnternet"];
                    conEnternet = new SqlConnection(string.IsNullOrEmpty(cs) ? Fensaro.set_data.constring : cs);
                }
                return conEnternet;
            }
        }

        /// <summary>Makes ready the connections for the chosen village and year.</summary>
        public static void SetData()
        {
            if (con != null && con.State == ConnectionState.Closed) con.Open();
            if (IdKarbar == "") IdKarbar = Fensaro.set_data.IdKarbar + "";
        }

        /// <summary>
        /// Runs sql on the online permit database (onlineDb) or the company database and returns its
        /// rows; a statement that fails (a column or view that is already there) gives an empty table.
        /// </summary>
        public static DataTable FunQry(bool onlineDb, string sql)
        {
            DataTable dt = new DataTable();
            SqlConnection c = onlineDb ? ConEnternet : con;
            try
            {
                if (c.State == ConnectionState.Closed) c.Open();
                SqlDataAdapter da = new SqlDataAdapter(sql, c);
                da.SelectCommand.CommandTimeout = 0;
                da.Fill(dt);
            }
            catch (Exception)
            {
            }
            return dt;
        }

        /// <summary>The number at the start of the text, as VB's Val reads it once the thousands
        /// separators of the amount boxes are taken out ("1,200" gives 1200; "" gives 0): the forms
        /// read their amount boxes (TypeAll Money, Pool, ...), which show "20,000", through it.</summary>
        public static double Val(object text)
        {
            return Microsoft.VisualBasic.Conversion.Val((Convert.ToString(text) ?? "").Replace(",", ""));
        }

        /// <summary>Text with Arabic yeh and kaf written as the Persian letters.</summary>
        public static string toPersianSQL(string text)
        {
            if (string.IsNullOrEmpty(text)) return "";
            return text.Replace('ي', 'ی').Replace('ك', 'ک');
        }

        /// <summary>"yyyy/mm/dd" in the Persian calendar for a Gregorian year, month and day.</summary>
        public static string MiladiToShamsi(string year, string month, string day)
        {
            DateTime d = new DateTime(int.Parse(year), int.Parse(month), int.Parse(day));
            PersianCalendar pc = new PersianCalendar();
            return pc.GetYear(d).ToString("0000") + "/" + pc.GetMonth(d).ToString("00") + "/" + pc.GetDayOfMonth(d).ToString("00");
        }

        /// <summary>The Gregorian date "yyyy/MM/dd" of a Shamsi "yyyy/mm/dd"; "" when it is no such date.</summary>
        public static string ShamsiTomiladi(string shamsi)
        {
            int y, m, d;
            if (!SplitShamsi(shamsi, out y, out m, out d)) return "";
            return new PersianCalendar().ToDateTime(y, m, d, 0, 0, 0, 0).ToString("yyyy/MM/dd", CultureInfo.InvariantCulture);
        }

        /// <summary>True when the text is a Shamsi date "yyyy/mm/dd" that exists.</summary>
        public static bool IsDate(string shamsi)
        {
            int y, m, d;
            return SplitShamsi(shamsi, out y, out m, out d);
        }

        /// <summary>True when the text is a whole Shamsi date written with ten characters.</summary>
        public static bool SehatDate(string shamsi)
        {
            return shamsi != null && shamsi.Trim().Length == 10 && IsDate(shamsi);
        }

        private static bool SplitShamsi(string shamsi, out int y, out int m, out int d)
        {
            y = m = d = 0;
            string[] p = (shamsi ?? "").Trim().Split('/');
            if (p.Length != 3 || !int.TryParse(p[0], out y) || !int.TryParse(p[1], out m) || !int.TryParse(p[2], out d)) return false;
            PersianCalendar pc = new PersianCalendar();
            return y >= 1 && y <= 9377 && m >= 1 && m <= 12 && d >= 1 && d <= pc.GetDaysInMonth(y, m);
        }

        /// <summary>Share of the Shamsi month from the given day to its end, the day included.</summary>
        public static double GetMonthShoro(int month, int day, string year)
        {
            int days = new PersianCalendar().GetDaysInMonth(int.Parse(year), month);
            return (double)(days - day + 1) / days;
        }

        /// <summary>Share of the Shamsi month from its start to the given day, the day included.</summary>
        public static double GetMonthPayan(int month, int day, string year)
        {
            int days = new PersianCalendar().GetDaysInMonth(int.Parse(year), month);
            return (double)day / days;
        }

        /// <summary>
        /// The id of a new record of table in the chosen village: the id typed in when there is one,
        /// else one more than the largest id of the rows that extraWhere (" and ...") leaves.
        /// </summary>
        public static string MaxId(string table, string typedId, string extraWhere = "")
        {
            return NextId(table, typedId, " where code_dy=@code_dy " + extraWhere);
        }

        /// <summary>MaxId over the whole table, not only the chosen village's rows.</summary>
        public static string MaxIdBedomDeh(string table, string typedId, string extraWhere = "")
        {
            return NextId(table, typedId, " where 1=1 " + extraWhere);
        }

        private static string NextId(string table, string typedId, string where)
        {
            if (!string.IsNullOrEmpty(typedId) && typedId.Trim() != "") return typedId.Trim();
            if (con.State == ConnectionState.Closed) con.Open();
            SqlCommand cmd = new SqlCommand("select isnull(max(cast(Id as bigint)),0)+1 from " + table + where, con);
            cmd.Parameters.AddWithValue("@code_dy", code_dy + "");
            return Convert.ToString(cmd.ExecuteScalar());
        }

        /// <summary>Writes one row of the audit trail (Table_Amalkard) for the chosen village.</summary>
        public static void Amalkard(string idKarbar, string tarikh, string saat, string amal, string system, string form, string sharh, string sharh2)
        {
            try
            {
                if (con.State == ConnectionState.Closed) con.Open();
                SqlCommand cmd = new SqlCommand("insert into Table_Amalkard(IdKarbar,Tarikh,Saat,Amal,NameSystem,NameForm,Sharh,Sharh2,code_dy)" +
                    " values(@IdKarbar,@Tarikh,@Saat,@Amal,@NameSystem,@NameForm,@Sharh,@Sharh2,@code_dy)", con);
                cmd.Parameters.AddWithValue("@IdKarbar", idKarbar + "");
                cmd.Parameters.AddWithValue("@Tarikh", tarikh + "");
                cmd.Parameters.AddWithValue("@Saat", saat + "");
                cmd.Parameters.AddWithValue("@Amal", amal + "");
                cmd.Parameters.AddWithValue("@NameSystem", system + "");
                cmd.Parameters.AddWithValue("@NameForm", form + "");
                cmd.Parameters.AddWithValue("@Sharh", sharh + "");
                cmd.Parameters.AddWithValue("@Sharh2", sharh2 + "");
                cmd.Parameters.AddWithValue("@code_dy", code_dy + "");
                cmd.ExecuteNonQuery();
            }
            catch (SqlException)
            {
            }
        }

        /// <summary>The grid's visible columns (by caption) and rows, as one table, for the Excel export.</summary>
        public static DataSet GetDataSetFromJanusGridEx(Janus.Windows.GridEX.GridEX grid, string tableName)
        {
            DataTable dt = new DataTable(string.IsNullOrEmpty(tableName) ? "Sheet1" : tableName);
            var cols = new System.Collections.Generic.List<Janus.Windows.GridEX.GridEXColumn>();
            for (int i = 0; i < grid.RootTable.Columns.Count; i++)
            {
                var c = grid.RootTable.Columns[i];
                if (!c.Visible) continue;
                cols.Add(c);
                string name = string.IsNullOrEmpty(c.Caption) ? c.Key : c.Caption;
                while (dt.Columns.Contains(name)) name += " ";
                dt.Columns.Add(name);
            }
            foreach (var row in grid.GetRows())
            {
                DataRow r = dt.NewRow();
                for (int i = 0; i < cols.Count; i++) r[i] = row.Cells[cols[i].Index].Text;
                dt.Rows.Add(r);
            }
            DataSet ds = new DataSet();
            ds.Tables.Add(dt);
            return ds;
        }
    }
}
