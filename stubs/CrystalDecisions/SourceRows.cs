// Stand-in for Crystal Reports' database reading (a report renderer, not rebuilt): a report that
// was handed no data reads the rows of the table, view or procedure its report class names,
// through the logon the program applied to that table, and keeps the rows its selection formula
// selects. The formula is read as far as the suite's formulas go: comparisons of fields, texts,
// numbers and true/false (=, <>, <, >, <=, >=, in a to b, in [a, b], like) joined by and, or, not
// and parentheses.
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlClient;
using System.Globalization;
using System.Linq;

namespace CrystalDecisions.CrystalReports.Engine
{
    internal static class SourceRows
    {
        /// <summary>The source's rows as the formula selects them, in a table named as the report names its source.</summary>
        internal static DataSet Read(ReportDocument report)
        {
            var rows = new DataSet();
            // Only a report with exactly one table is read. With several tables nothing is
            // fetched, whereas Crystal Reports reads and links every table of the report.
            var table = report.Database.Tables.Count == 1 ? report.Database.Tables[0] : null;
            var logon = table == null ? null : table.LogOnInfo.ConnectionInfo;
            if (logon == null || string.IsNullOrEmpty(logon.ServerName)) return rows;
            string name = table.Location.Substring(table.Location.LastIndexOf('.') + 1);
            bool procedure = name.Contains(";");
            if (procedure) name = name.Substring(0, name.IndexOf(';'));
            // Only SQL Server is reached, through SqlClient and the logon applied to the table,
            // not through the connection the report was designed with as in Crystal Reports.
            var builder = new SqlConnectionStringBuilder { DataSource = logon.ServerName, InitialCatalog = logon.DatabaseName.Trim() };
            if (string.IsNullOrEmpty(logon.UserID)) builder.IntegratedSecurity = true;
            else { builder.UserID = logon.UserID; builder.Password = logon.Password; }
            var result = new DataTable(table.Name);
            using (var connection = new SqlConnection(builder.ConnectionString))
            using (var command = new SqlCommand(procedure ? name : "SELECT * FROM [" + name + "]", connection))
            {
                if (procedure)
                {
                    command.CommandType = CommandType.StoredProcedure;
                    // A parameter with no value set is simply not sent, whereas Crystal Reports
                    // stops with a missing parameter values error.
                    foreach (ParameterFieldDefinition p in report.DataDefinition.ParameterFields)
                        if (p.HasCurrentValue && p.Name.StartsWith("@"))
                            command.Parameters.AddWithValue(p.Name, p.CurrentValue ?? DBNull.Value);
                }
                using (var adapter = new SqlDataAdapter(command)) adapter.Fill(result);
            }
            if (!string.IsNullOrWhiteSpace(report.RecordSelectionFormula))
            {
                // The whole source is fetched and the formula is applied row by row here. A
                // formula that uses Crystal functions, dates or other syntax outside this subset
                // throws FormatException instead of being evaluated.
                var selects = new Formula(report.RecordSelectionFormula, table.Name).Parse();
                foreach (var row in result.Rows.Cast<DataRow>().ToList())
                    if (!Formula.Truth(selects(row))) result.Rows.Remove(row);
                result.AcceptChanges();
            }
            rows.Tables.Add(result);
            return rows;
        }
    }

    /// <summary>A selection formula read into a test of a row.</summary>
    internal class Formula
    {
        private readonly List<string> tokens = new List<string>();
        private readonly string text;
        private readonly string table;
        private int next;

        internal Formula(string text, string table)
        {
            this.text = text;
            this.table = table;
            for (int i = 0; i < text.Length;)
            {
                char c = text[i];
                if (char.IsWhiteSpace(c)) { i++; continue; }
                int start = i;
                if (c == '{') i = text.IndexOf('}', i) + 1;
                else if (c == '\'' || c == '"')
                {
                    for (i++; i < text.Length; i++)
                        if (text[i] == c) { if (i + 1 < text.Length && text[i + 1] == c) i++; else break; }
                    i++;
                }
                else if (char.IsDigit(c) || c == '.') while (i < text.Length && (char.IsDigit(text[i]) || text[i] == '.')) i++;
                else if (char.IsLetter(c) || c == '_') while (i < text.Length && (char.IsLetterOrDigit(text[i]) || text[i] == '_')) i++;
                else if ((c == '<' || c == '>') && i + 1 < text.Length && (text[i + 1] == '=' || (c == '<' && text[i + 1] == '>'))) i += 2;
                else i++;
                if (i <= start || i > text.Length) throw Unread();
                tokens.Add(text.Substring(start, i - start));
            }
        }

        internal Func<DataRow, object> Parse()
        {
            var test = Or();
            if (next < tokens.Count) throw Unread();
            return test;
        }

        private Exception Unread()
        {
            return new FormatException("The report stand-in reads comparisons joined by and, or, not; not this selection formula: " + text);
        }

        private string Peek { get { return next < tokens.Count ? tokens[next] : ""; } }

        private bool Take(string token)
        {
            if (!string.Equals(Peek, token, StringComparison.OrdinalIgnoreCase)) return false;
            next++;
            return true;
        }

        private Func<DataRow, object> Or()
        {
            var left = And();
            while (Take("or")) { var a = left; var b = And(); left = r => Truth(a(r)) || Truth(b(r)); }
            return left;
        }

        private Func<DataRow, object> And()
        {
            var left = Not();
            while (Take("and")) { var a = left; var b = Not(); left = r => Truth(a(r)) && Truth(b(r)); }
            return left;
        }

        private Func<DataRow, object> Not()
        {
            if (Take("not")) { var a = Not(); return r => !Truth(a(r)); }
            var left = Operand();
            if (Take("like")) { var pattern = Operand(); return r => Like(left(r), pattern(r)); }
            if (Take("in"))
            {
                if (Take("["))
                {
                    var items = new List<Func<DataRow, object>> { Operand() };
                    while (Take(",")) items.Add(Operand());
                    if (!Take("]")) throw Unread();
                    return r => items.Any(i => Compare(left(r), "=", i(r)));
                }
                var low = Operand();
                if (!Take("to")) throw Unread();
                var high = Operand();
                return r => Compare(left(r), ">=", low(r)) && Compare(left(r), "<=", high(r));
            }
            string op = Peek;
            if (op != "=" && op != "<>" && op != "<" && op != ">" && op != "<=" && op != ">=") return left;
            next++;
            var right = Operand();
            return r => Compare(left(r), op, right(r));
        }

        private Func<DataRow, object> Operand()
        {
            string t = Peek;
            next++;
            if (t == "(") { var inner = Or(); if (!Take(")")) throw Unread(); return inner; }
            if (t == "-" && Peek.Length > 0 && char.IsDigit(Peek[0])) { object n = -Number(Peek); next++; return r => n; }
            if (t.StartsWith("{") && t.EndsWith("}"))
            {
                string field = t.Substring(1, t.Length - 2).Trim();
                int dot = field.LastIndexOf('.');
                string column = field.Substring(dot + 1);
                return r =>
                {
                    if (dot < 0 || !string.Equals(Bare(field.Substring(0, dot)), Bare(table), StringComparison.OrdinalIgnoreCase) || !r.Table.Columns.Contains(column))
                        throw new FormatException("The report's source " + table + " has no field " + t + ".");
                    return r[column];
                };
            }
            if (t.Length > 1 && (t[0] == '\'' || t[0] == '"') && t[t.Length - 1] == t[0])
            {
                object s = t.Substring(1, t.Length - 2).Replace(new string(t[0], 2), new string(t[0], 1));
                return r => s;
            }
            if (t.Length > 0 && (char.IsDigit(t[0]) || t[0] == '.')) { object n = Number(t); return r => n; }
            if (string.Equals(t, "true", StringComparison.OrdinalIgnoreCase)) return r => true;
            if (string.Equals(t, "false", StringComparison.OrdinalIgnoreCase)) return r => false;
            throw Unread();
        }

        /// <summary>A text against a pattern where * stands for any text and ? for one character.</summary>
        private static bool Like(object value, object pattern)
        {
            if (value == null || value is DBNull || pattern == null || pattern is DBNull) return false;
            string regex = "^" + System.Text.RegularExpressions.Regex.Escape(Convert.ToString(pattern).TrimEnd()).Replace("\\*", ".*").Replace("\\?", ".") + "$";
            return System.Text.RegularExpressions.Regex.IsMatch(Convert.ToString(value).TrimEnd(), regex, System.Text.RegularExpressions.RegexOptions.IgnoreCase | System.Text.RegularExpressions.RegexOptions.Singleline);
        }

        /// <summary>A procedure's name without the ";1" the formulas may or may not write.</summary>
        private static string Bare(string name)
        {
            return name.Contains(";") ? name.Substring(0, name.IndexOf(';')) : name;
        }

        private static decimal Number(string t)
        {
            return decimal.Parse(t, CultureInfo.InvariantCulture);
        }

        internal static bool Truth(object value)
        {
            if (value == null || value is DBNull) return false;
            if (value is bool) return (bool)value;
            decimal n;
            if (TryNumber(value, out n)) return n != 0;
            return string.Equals(Convert.ToString(value).Trim(), "true", StringComparison.OrdinalIgnoreCase);
        }

        private static bool TryNumber(object value, out decimal n)
        {
            n = 0;
            if (value is string) return decimal.TryParse(((string)value).Trim(), NumberStyles.Number, CultureInfo.InvariantCulture, out n);
            if (value is bool || value is DateTime || !(value is IConvertible)) return false;
            try { n = Convert.ToDecimal(value, CultureInfo.InvariantCulture); return true; }
            catch (Exception) { return false; }
        }

        /// <summary>
        /// As the server compares them: a missing value selects nothing; true and false against
        /// flags; numbers by value unless both sides are texts; texts without trailing spaces and
        /// case.
        /// </summary>
        private static bool Compare(object a, string op, object b)
        {
            if (a == null || a is DBNull || b == null || b is DBNull) return false;
            int c;
            decimal x, y;
            if (a is bool || b is bool) c = Truth(a).CompareTo(Truth(b));
            else if (!(a is string && b is string) && TryNumber(a, out x) && TryNumber(b, out y)) c = x.CompareTo(y);
            else c = string.Compare(Convert.ToString(a, CultureInfo.InvariantCulture).TrimEnd(), Convert.ToString(b, CultureInfo.InvariantCulture).TrimEnd(), StringComparison.OrdinalIgnoreCase);
            switch (op)
            {
                case "=": return c == 0;
                case "<>": return c != 0;
                case "<": return c < 0;
                case ">": return c > 0;
                case "<=": return c <= 0;
                default: return c >= 0;
            }
        }
    }
}
