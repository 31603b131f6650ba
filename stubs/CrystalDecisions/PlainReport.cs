// Stand-in for Crystal Reports' rendering (a report renderer, not rebuilt): a report is written
// plainly as its name, parameter values, texts and data source tables, with no layout.
using System;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using CrystalDecisions.Shared;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;
using NPOI.XSSF.UserModel;

namespace CrystalDecisions.CrystalReports.Engine
{
    internal static class PlainReport
    {
        /// <summary>Label lines: the selection formula, each parameter with its value, each text set on the report.</summary>
        internal static List<KeyValuePair<string, string>> Labels(ReportDocument report)
        {
            var labels = new List<KeyValuePair<string, string>>();
            if (!string.IsNullOrEmpty(report.RecordSelectionFormula))
                labels.Add(new KeyValuePair<string, string>("RecordSelectionFormula", report.RecordSelectionFormula));
            foreach (ParameterFieldDefinition p in report.DataDefinition.ParameterFields)
                if (p.HasCurrentValue) labels.Add(new KeyValuePair<string, string>(p.Name, ValueText(p.CurrentValue)));
            foreach (ReportObject o in report.ReportDefinition.ReportObjects)
            {
                var t = o as TextObject;
                if (t != null && !string.IsNullOrEmpty(t.Text)) labels.Add(new KeyValuePair<string, string>(t.Name, t.Text));
            }
            return labels;
        }

        internal static string ValueText(object value)
        {
            if (value == null || value is DBNull) return "";
            var list = value as System.Collections.IEnumerable;
            if (list != null && !(value is string))
                return string.Join(", ", list.Cast<object>().Select(ValueText));
            return Convert.ToString(value);
        }

        internal static string Text(ReportDocument report, string separator)
        {
            var sb = new StringBuilder();
            sb.AppendLine(report.Name);
            foreach (var l in Labels(report)) sb.AppendLine(l.Key + ": " + l.Value);
            foreach (DataTable t in report.Rows().Tables)
            {
                sb.AppendLine();
                sb.AppendLine(t.TableName);
                sb.AppendLine(string.Join(separator, t.Columns.Cast<DataColumn>().Select(c => c.ColumnName)));
                foreach (DataRow r in t.Rows)
                    sb.AppendLine(string.Join(separator, r.ItemArray.Select(ValueText)));
            }
            return sb.ToString();
        }

        internal static string Html(ReportDocument report)
        {
            Func<string, string> h = WebUtility.HtmlEncode;
            var sb = new StringBuilder();
            sb.Append("<!DOCTYPE html>\n<html><head><meta charset=\"utf-8\"><title>").Append(h(report.Name)).Append("</title></head><body dir=\"rtl\">\n");
            sb.Append("<h1>").Append(h(report.Name)).Append("</h1>\n<dl>\n");
            foreach (var l in Labels(report)) sb.Append("<dt>").Append(h(l.Key)).Append("</dt><dd>").Append(h(l.Value)).Append("</dd>\n");
            sb.Append("</dl>\n");
            foreach (DataTable t in report.Rows().Tables)
            {
                sb.Append("<h2>").Append(h(t.TableName)).Append("</h2>\n<table border=\"1\">\n<tr>");
                foreach (DataColumn c in t.Columns) sb.Append("<th>").Append(h(c.ColumnName)).Append("</th>");
                sb.Append("</tr>\n");
                foreach (DataRow r in t.Rows)
                {
                    sb.Append("<tr>");
                    foreach (var v in r.ItemArray) sb.Append("<td>").Append(h(ValueText(v))).Append("</td>");
                    sb.Append("</tr>\n");
                }
                sb.Append("</table>\n");
            }
            sb.Append("</body></html>\n");
            return sb.ToString();
        }

        internal static void Export(ReportDocument report, ExportFormatType format, string fileName)
        {
            switch (format)
            {
                // Each Excel format gets plain sheets of the data tables and labels, not the
                // formatted report layout that Crystal Reports writes in its Excel export.
                case ExportFormatType.Excel:
                case ExportFormatType.ExcelRecord:
                    WriteWorkbook(report, new HSSFWorkbook(), fileName);
                    break;
                case ExportFormatType.ExcelWorkbook:
                    WriteWorkbook(report, new XSSFWorkbook(), fileName);
                    break;
                case ExportFormatType.HTML32:
                case ExportFormatType.HTML40:
                    File.WriteAllText(fileName, Html(report), Encoding.UTF8);
                    break;
                case ExportFormatType.Text:
                case ExportFormatType.TabSeperatedText:
                    File.WriteAllText(fileName, Text(report, "\t"), Encoding.UTF8);
                    break;
                case ExportFormatType.CharacterSeparatedValues:
                    File.WriteAllText(fileName, Text(report, ","), Encoding.UTF8);
                    break;
                // Rich text, Word, PDF and .rpt exports throw here, though Crystal Reports'
                // ExportToDisk writes each of them.
                default:
                    throw new NotSupportedException("The Crystal stand-in exports to Excel, HTML and text only, not " + format + ".");
            }
        }

        /// <summary>A sheet per data source table (header row, then the rows), and one of the labels.</summary>
        private static void WriteWorkbook(ReportDocument report, IWorkbook book, string fileName)
        {
            foreach (DataTable t in report.Rows().Tables)
            {
                var sheet = book.CreateSheet(SheetName(book, t.TableName));
                var head = sheet.CreateRow(0);
                for (int c = 0; c < t.Columns.Count; c++) head.CreateCell(c).SetCellValue(t.Columns[c].ColumnName);
                for (int r = 0; r < t.Rows.Count; r++)
                {
                    var row = sheet.CreateRow(r + 1);
                    for (int c = 0; c < t.Columns.Count; c++)
                    {
                        object v = t.Rows[r][c];
                        var cell = row.CreateCell(c);
                        if (v is byte || v is short || v is int || v is long || v is float || v is double || v is decimal)
                            cell.SetCellValue(Convert.ToDouble(v));
                        else
                            cell.SetCellValue(ValueText(v));
                    }
                }
            }
            var labels = Labels(report);
            if (labels.Count > 0 || book.NumberOfSheets == 0)
            {
                var sheet = book.CreateSheet(SheetName(book, report.Name));
                for (int i = 0; i < labels.Count; i++)
                {
                    var row = sheet.CreateRow(i);
                    row.CreateCell(0).SetCellValue(labels[i].Key);
                    row.CreateCell(1).SetCellValue(labels[i].Value);
                }
            }
            using (var fs = new FileStream(fileName, FileMode.Create, FileAccess.Write))
                book.Write(fs);
        }

        private static string SheetName(IWorkbook book, string name)
        {
            string n = new string((string.IsNullOrEmpty(name) ? "Sheet" : name).Where(ch => "[]*/\\?:".IndexOf(ch) < 0).ToArray());
            if (n.Length > 28) n = n.Substring(0, 28);
            string s = n;
            for (int i = 2; book.GetSheet(s) != null; i++) s = n + i;
            return s;
        }

        /// <summary>
        /// Prints the text rendering on the default printer. Where the machine has no printer, the
        /// rendering goes to print/&lt;report&gt;-&lt;time&gt;.html under the current folder instead.
        /// </summary>
        internal static void Print(ReportDocument report, int copies)
        {
            if (PrinterSettings.InstalledPrinters.Count == 0)
            {
                string dir = Path.Combine(Environment.CurrentDirectory, "print");
                Directory.CreateDirectory(dir);
                string file = Path.Combine(dir, report.Name + "-" + DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") + ".html");
                File.WriteAllText(file, Html(report), Encoding.UTF8);
                return;
            }
            // Only the copy count arrives here. Collation and the page range that Crystal Reports'
            // PrintToPrinter takes are dropped, so every line is printed in one run.
            var lines = Text(report, "   ").Split('\n');
            int next = 0;
            using (var doc = new PrintDocument())
            using (var font = new Font("Tahoma", 9))
            {
                doc.DocumentName = report.Name;
                doc.PrinterSettings.Copies = (short)Math.Max(1, copies);
                doc.PrintPage += (s, e) =>
                {
                    float y = e.MarginBounds.Top, step = font.GetHeight(e.Graphics);
                    var format = new StringFormat(StringFormatFlags.DirectionRightToLeft);
                    while (next < lines.Length && y + step <= e.MarginBounds.Bottom)
                    {
                        e.Graphics.DrawString(lines[next++].TrimEnd('\r'), font, Brushes.Black,
                            new RectangleF(e.MarginBounds.Left, y, e.MarginBounds.Width, step), format);
                        y += step;
                    }
                    e.HasMorePages = next < lines.Length;
                };
                doc.Print();
            }
        }
    }
}
