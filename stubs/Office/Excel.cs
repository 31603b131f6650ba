// Stand-in for Microsoft.Office.Interop.Excel (Excel reached through COM): no Excel runs. A
// workbook is a grid of values per sheet, read from and written to real .xls/.xlsx files through
// NPOI. Showing Excel to the user (Visible = True) writes the open workbooks under excel/ in the
// current folder. Only the members the suite calls.
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text.RegularExpressions;
using NPOI.HSSF.UserModel;
using NPOI.SS.UserModel;
using NPOI.XSSF.UserModel;

namespace Microsoft.Office.Interop.Excel
{
    /// <summary>
    /// Keeps each workbook as one dictionary of cell values per sheet, keyed by 1-based row and
    /// column; opening a file fills it through NPOI and SaveAs writes it back through NPOI, so no
    /// Excel process is started. Unlike Excel, a formula cell is read only as its cached result, so
    /// saving writes back that value in place of the formula.
    /// </summary>
    public enum XlSaveAsAccessMode
    {
        xlNoChange = 1,
        xlShared = 2,
        xlExclusive = 3,
    }

    public enum Constants
    {
        xlGeneral = 1,
        xlCenter = -4108,
        xlLeft = -4131,
        xlRight = -4152,
        xlTop = -4160,
        xlBottom = -4107,
    }

    public class Application
    {
        public Application()
        {
            Workbooks = new Workbooks(this);
        }

        public Workbooks Workbooks { get; }
        public Workbook ActiveWorkbook { get { return Workbooks.Active; } }
        public Sheets Sheets { get { return Active().Sheets; } }
        public Sheets Worksheets { get { return Active().Sheets; } }
        public object ActiveSheet { get { return Active().ActiveSheet; } }
        public Range Columns { get { return Active().ActiveSheet.Columns; } }
        public Range Rows { get { return Active().ActiveSheet.Rows; } }
        public bool UserControl { get; set; }
        public bool DisplayAlerts { get; set; } = true;

        private bool visible;

        /// <summary>Showing Excel hands the open workbooks to the user: each is written, as it stands, under excel/.</summary>
        public bool Visible
        {
            get { return visible; }
            set
            {
                // Excel would show its window here; this stub instead saves every open workbook
                // under excel/ with a time-stamped name, and setting False only stores the flag.
                visible = value;
                if (!value) return;
                string dir = Path.Combine(Environment.CurrentDirectory, "excel");
                Directory.CreateDirectory(dir);
                foreach (Workbook b in Workbooks)
                    b.SaveAs(Path.Combine(dir, b.Name + "-" + DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") + b.DefaultExtension));
            }
        }

        public void Quit()
        {
            Workbooks.Close();
        }

        private Workbook Active()
        {
            var b = Workbooks.Active;
            if (b == null) throw new InvalidOperationException("No workbook is open.");
            return b;
        }
    }

    /// <summary>What CreateObject("Excel.Application") makes.</summary>
    [ProgId("Excel.Application")]
    public class ApplicationClass : Application
    {
    }

    public class Workbooks : IEnumerable
    {
        private readonly Application application;
        private readonly List<Workbook> list = new List<Workbook>();
        private int made;

        internal Workbooks(Application application) { this.application = application; }

        internal Workbook Active { get; set; }

        public int Count { get { return list.Count; } }
        public Workbook this[object index] { get { return Find(index); } }

        public Workbook Add(object Template = null)
        {
            var path = Template as string;
            var b = path != null ? new Workbook(application, path, true) : new Workbook(application, "Book" + (++made));
            list.Add(b);
            Active = b;
            return b;
        }

        /// <summary>Opens an .xls/.xlsx (or template) file; a template opens as a new workbook made from it.</summary>
        public Workbook Open(string Filename)
        {
            string ext = Path.GetExtension(Filename).ToLowerInvariant();
            var b = new Workbook(application, Filename, ext == ".xlt" || ext == ".xltx");
            list.Add(b);
            Active = b;
            return b;
        }

        internal void Remove(Workbook b)
        {
            list.Remove(b);
            if (Active == b) Active = list.LastOrDefault();
        }

        internal void Close()
        {
            foreach (var b in list.ToList()) b.Close(false);
        }

        private Workbook Find(object index)
        {
            var name = index as string;
            if (name != null) return list.First(b => string.Equals(b.Name, name, StringComparison.OrdinalIgnoreCase));
            return list[Convert.ToInt32(index) - 1];
        }

        public IEnumerator GetEnumerator() { return list.ToList().GetEnumerator(); }
    }

    public class Workbook
    {
        private readonly Application application;
        private IWorkbook source;

        internal Workbook(Application application, string name)
        {
            this.application = application;
            Name = name;
            Sheets = new Sheets(this);
            Sheets.Add();
        }

        internal Workbook(Application application, string path, bool fromTemplate)
        {
            this.application = application;
            Sheets = new Sheets(this);
            using (var fs = new FileStream(path, FileMode.Open, FileAccess.Read))
                source = WorkbookFactory.Create(fs);
            for (int i = 0; i < source.NumberOfSheets; i++) Sheets.Load(source.GetSheetAt(i));
            if (Sheets.Count == 0) Sheets.Add();
            Name = Path.GetFileNameWithoutExtension(path);
            FromTemplate = fromTemplate;
            if (!fromTemplate) FullName = Path.GetFullPath(path);
        }

        public string Name { get; private set; }
        public string FullName { get; private set; } = "";
        public Sheets Sheets { get; }
        public Sheets Worksheets { get { return Sheets; } }
        public Worksheet ActiveSheet { get { return Sheets.Active; } }
        internal bool FromTemplate { get; private set; }
        internal string DefaultExtension { get { return source is HSSFWorkbook ? ".xls" : ".xlsx"; } }

        /// <summary>Writes the values: .xls/.xlt as an Excel 97 workbook, anything else as .xlsx.</summary>
        public void SaveAs(object Filename, object FileFormat = null, object Password = null, object WriteResPassword = null,
            object ReadOnlyRecommended = null, object CreateBackup = null, XlSaveAsAccessMode AccessMode = XlSaveAsAccessMode.xlNoChange,
            object ConflictResolution = null, object AddToMru = null, object TextCodepage = null, object TextVisualLayout = null,
            object Local = null)
        {
            // Excel picks the format from FileFormat; this stub ignores FileFormat, Password and
            // the other arguments and goes by the file extension alone.
            string path = Convert.ToString(Filename);
            string ext = Path.GetExtension(path).ToLowerInvariant();
            bool old = ext == ".xls" || ext == ".xlt";
            IWorkbook book = source != null && (source is HSSFWorkbook) == old ? source : (old ? (IWorkbook)new HSSFWorkbook() : new XSSFWorkbook());
            foreach (Worksheet s in Sheets) s.WriteTo(book);
            var xssf = book as XSSFWorkbook;
            if (xssf != null) xssf.WorkbookType = XSSFWorkbookType.XLSX;
            using (var fs = new FileStream(path, FileMode.Create, FileAccess.Write))
                book.Write(fs);
            source = book is HSSFWorkbook ? book : null;
            FullName = Path.GetFullPath(path);
            Name = Path.GetFileNameWithoutExtension(path);
            FromTemplate = false;
        }

        public void Save()
        {
            if (string.IsNullOrEmpty(FullName)) throw new InvalidOperationException("The workbook has no file yet: use SaveAs.");
            SaveAs(FullName);
        }

        /// <summary>Closes; with SaveChanges True a workbook that has a file is saved to it first.</summary>
        public void Close(object SaveChanges = null, object Filename = null, object RouteWorkbook = null)
        {
            // With SaveChanges left out, Excel asks the user about unsaved changes; this stub
            // closes without saving.
            if (Filename is string && ((string)Filename).Length > 0 && SaveChanges is bool && (bool)SaveChanges) SaveAs(Filename);
            else if (SaveChanges is bool && (bool)SaveChanges && !string.IsNullOrEmpty(FullName)) Save();
            application.Workbooks.Remove(this);
        }
    }

    public class Sheets : IEnumerable
    {
        private readonly Workbook workbook;
        private readonly List<Worksheet> list = new List<Worksheet>();

        internal Sheets(Workbook workbook) { this.workbook = workbook; }

        internal Worksheet Active { get; set; }

        public int Count { get { return list.Count; } }

        /// <summary>A sheet by its 1-based position or its name.</summary>
        public object this[object index] { get { return Find(index); } }

        public Worksheet Add()
        {
            var s = new Worksheet("Sheet" + (list.Count + 1));
            list.Add(s);
            Active = s;
            return s;
        }

        internal void Load(ISheet sheet)
        {
            var s = new Worksheet(sheet.SheetName);
            s.ReadFrom(sheet);
            list.Add(s);
            if (Active == null) Active = s;
        }

        private Worksheet Find(object index)
        {
            var name = index as string;
            if (name != null) return list.First(s => string.Equals(s.Name, name, StringComparison.OrdinalIgnoreCase));
            return list[Convert.ToInt32(index) - 1];
        }

        public IEnumerator GetEnumerator() { return list.GetEnumerator(); }
    }

    public class Worksheet
    {
        internal readonly Dictionary<Tuple<int, int>, object> Values = new Dictionary<Tuple<int, int>, object>();

        internal Worksheet(string name) { Name = name; }

        public string Name { get; set; }

        /// <summary>Every cell; Cells(row, column) is one cell, counted from 1.</summary>
        public Range Cells { get { return new Range(this, 1, 1, int.MaxValue, int.MaxValue); } }
        public Range Rows { get { return Cells; } }
        public Range Columns { get { return Cells; } }

        /// <summary>A cell or block by address ("A1", "A1:I51"), or between two cells.</summary>
        public Range Range(object Cell1, object Cell2 = null)
        {
            var a = Cell1 as Range ?? Address(Convert.ToString(Cell1));
            if (Cell2 == null) return a;
            var b = Cell2 as Range ?? Address(Convert.ToString(Cell2));
            return new Range(this, Math.Min(a.Row, b.Row), Math.Min(a.Column, b.Column), Math.Max(a.LastRow, b.LastRow), Math.Max(a.LastColumn, b.LastColumn));
        }

        private Range Address(string address)
        {
            var parts = address.Replace("$", "").Split(':');
            var first = Cell(parts[0]);
            var last = parts.Length > 1 ? Cell(parts[1]) : first;
            return new Range(this, first.Item1, first.Item2, last.Item1, last.Item2);
        }

        private static Tuple<int, int> Cell(string a)
        {
            var m = Regex.Match(a.Trim().ToUpperInvariant(), "^([A-Z]+)([0-9]+)$");
            if (!m.Success) throw new ArgumentException("Not a cell address: " + a);
            int col = 0;
            foreach (char ch in m.Groups[1].Value) col = col * 26 + (ch - 'A' + 1);
            return Tuple.Create(int.Parse(m.Groups[2].Value), col);
        }

        internal void ReadFrom(ISheet sheet)
        {
            for (int r = sheet.FirstRowNum; r <= sheet.LastRowNum; r++)
            {
                var row = sheet.GetRow(r);
                if (row == null) continue;
                foreach (var cell in row.Cells)
                {
                    var type = cell.CellType == CellType.Formula ? cell.CachedFormulaResultType : cell.CellType;
                    object v;
                    switch (type)
                    {
                        case CellType.Numeric: v = cell.NumericCellValue; break;
                        case CellType.Boolean: v = cell.BooleanCellValue; break;
                        case CellType.String: v = cell.StringCellValue; break;
                        default: continue;
                    }
                    Values[Tuple.Create(r + 1, cell.ColumnIndex + 1)] = v;
                }
            }
        }

        internal void WriteTo(IWorkbook book)
        {
            var sheet = book.GetSheet(Name) ?? book.CreateSheet(Name);
            foreach (var kv in Values)
            {
                var row = sheet.GetRow(kv.Key.Item1 - 1) ?? sheet.CreateRow(kv.Key.Item1 - 1);
                var cell = row.GetCell(kv.Key.Item2 - 1) ?? row.CreateCell(kv.Key.Item2 - 1);
                object v = kv.Value;
                if (v == null || v is DBNull) cell.SetBlank();
                else if (v is bool) cell.SetCellValue((bool)v);
                else if (v is byte || v is short || v is int || v is long || v is float || v is double || v is decimal)
                    cell.SetCellValue(Convert.ToDouble(v));
                else cell.SetCellValue(Convert.ToString(v));
            }
        }
    }

    /// <summary>A block of cells of a sheet, rows and columns counted from 1.</summary>
    public class Range
    {
        private readonly Worksheet sheet;

        internal Range(Worksheet sheet, int row, int column, int lastRow, int lastColumn)
        {
            this.sheet = sheet;
            Row = row;
            Column = column;
            LastRow = lastRow;
            LastColumn = lastColumn;
        }

        public int Row { get; }
        public int Column { get; }
        internal int LastRow { get; }
        internal int LastColumn { get; }

        /// <summary>The cell at (row, column) counted from this block's first cell; setting it sets its value.</summary>
        public object this[object RowIndex, object ColumnIndex = null]
        {
            get
            {
                int r = Row + Convert.ToInt32(RowIndex) - 1, c = Column + (ColumnIndex == null ? 0 : Convert.ToInt32(ColumnIndex) - 1);
                return new Range(sheet, r, c, r, c);
            }
            set
            {
                var cell = (Range)this[RowIndex, ColumnIndex];
                cell.Value = value;
            }
        }

        /// <summary>One cell's value; set with a two-dimensional array it fills the block from its first cell.</summary>
        public object Value
        {
            get
            {
                // For a block of several cells Excel returns a 1-based two-dimensional array; this
                // stub returns only the first cell's value.
                object v;
                sheet.Values.TryGetValue(Tuple.Create(Row, Column), out v);
                return v;
            }
            set
            {
                var other = value as Range;
                if (other != null) value = other.Value;
                var array = value as Array;
                if (array != null && array.Rank == 2)
                {
                    int r0 = array.GetLowerBound(0), c0 = array.GetLowerBound(1);
                    for (int r = r0; r <= array.GetUpperBound(0) && Row + r - r0 <= LastRow; r++)
                        for (int c = c0; c <= array.GetUpperBound(1) && Column + c - c0 <= LastColumn; c++)
                            Set(Row + r - r0, Column + c - c0, array.GetValue(r, c));
                    return;
                }
                // Excel sets every cell of a whole row or column to a single value; this stub
                // throws instead.
                if (LastRow == int.MaxValue || LastColumn == int.MaxValue)
                    throw new NotSupportedException("The Excel stand-in sets whole rows or columns only through an array.");
                for (int r = Row; r <= LastRow; r++)
                    for (int c = Column; c <= LastColumn; c++)
                        Set(r, c, value);
            }
        }

        /// <summary>
        /// In Excel, Value2 differs from Value for dates and currency; in this stub the two are the
        /// same.
        /// </summary>
        public object Value2 { get { return Value; } set { Value = value; } }
        /// <summary>
        /// Excel's Text is the cell as displayed with its number format; this stub gives the plain
        /// Convert.ToString of the value.
        /// </summary>
        public string Text { get { return Convert.ToString(Value); } }

        /// <summary>Column widths are left to the program that opens the file.</summary>
        public object AutoFit() { return true; }

        private void Set(int r, int c, object v)
        {
            var key = Tuple.Create(r, c);
            if (v == null || v is DBNull) sheet.Values.Remove(key);
            else sheet.Values[key] = v;
        }

        public override string ToString() { return Text; }
    }
}
