// Stand-in for the layout, table, column, row and cell model of Janus.Windows.GridEX:
// GridEXLayout keeps its layout string; the table, columns, rows and cells read and write the
// GridEX's bound data (a Windows Forms DataGridView underneath).
using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Drawing;
using System.Windows.Forms;

namespace Janus.Windows.GridEX
{
    /// <summary>A saved grid layout; the string is kept as given.</summary>
    public class GridEXLayout
    {
        public string LayoutString { get; set; }
    }

    /// <summary>A filter condition on the root table. The code only clears it.</summary>
    public class GridEXFilterCondition
    {
    }

    /// <summary>Format of one part of the grid (headers, rows, row headers), applied to the grid's cell styles.</summary>
    public class GridEXFormatStyle
    {
        private readonly Action<GridEXFormatStyle> changed;
        private Color backColor = Color.Empty;
        private Color foreColor = Color.Empty;
        private TextAlignment textAlignment = TextAlignment.Empty;
        private TextAlignment lineAlignment = TextAlignment.Empty;

        public GridEXFormatStyle() { }
        internal GridEXFormatStyle(Action<GridEXFormatStyle> changed) { this.changed = changed; }

        public Color BackColor { get { return backColor; } set { backColor = value; Changed(); } }
        public Color ForeColor { get { return foreColor; } set { foreColor = value; Changed(); } }
        public TextAlignment TextAlignment { get { return textAlignment; } set { textAlignment = value; Changed(); } }
        public TextAlignment LineAlignment { get { return lineAlignment; } set { lineAlignment = value; Changed(); } }

        private void Changed() { if (changed != null) changed(this); }

        internal void ApplyTo(DataGridViewCellStyle style)
        {
            if (!backColor.IsEmpty) style.BackColor = backColor;
            if (!foreColor.IsEmpty) style.ForeColor = foreColor;
            if (textAlignment != TextAlignment.Empty || lineAlignment != TextAlignment.Empty)
                style.Alignment = Alignment(textAlignment, lineAlignment);
        }

        private static DataGridViewContentAlignment Alignment(TextAlignment h, TextAlignment v)
        {
            int col = h == TextAlignment.Near ? 0 : h == TextAlignment.Far ? 2 : 1;
            int row = v == TextAlignment.Near ? 0 : v == TextAlignment.Far ? 2 : 1;
            DataGridViewContentAlignment[,] all =
            {
                { DataGridViewContentAlignment.TopLeft, DataGridViewContentAlignment.TopCenter, DataGridViewContentAlignment.TopRight },
                { DataGridViewContentAlignment.MiddleLeft, DataGridViewContentAlignment.MiddleCenter, DataGridViewContentAlignment.MiddleRight },
                { DataGridViewContentAlignment.BottomLeft, DataGridViewContentAlignment.BottomCenter, DataGridViewContentAlignment.BottomRight },
            };
            return all[row, col];
        }
    }

    /// <summary>The grid's root table: its columns, edit permission, filter and sort.</summary>
    public class GridEXTable
    {
        private readonly GridEX grid;
        private InheritableBoolean allowEdit = InheritableBoolean.Default;
        private GridEXFilterCondition filterCondition;

        internal GridEXTable(GridEX grid)
        {
            this.grid = grid;
            Columns = new GridEXColumnCollection(grid);
            SortKeys = new GridEXSortKeyCollection(grid);
        }

        public GridEXColumnCollection Columns { get; private set; }
        public GridEXSortKeyCollection SortKeys { get; private set; }

        public InheritableBoolean AllowEdit
        {
            get { return allowEdit; }
            set { allowEdit = value; grid.ApplyEditable(); }
        }

        public GridEXFilterCondition FilterCondition
        {
            get { return filterCondition; }
            set { filterCondition = value; grid.ApplyFilter(); }
        }

        /// <summary>Drops the filter condition and every filter row value.</summary>
        public void RemoveFilter()
        {
            filterCondition = null;
            grid.FilterRow.ClearValues();
            grid.ApplyFilter();
        }
    }

    /// <summary>The sort of the bound view; the user sorts by clicking column headers.</summary>
    public class GridEXSortKeyCollection
    {
        private readonly GridEX grid;
        internal GridEXSortKeyCollection(GridEX grid) { this.grid = grid; }

        public int Count { get { return string.IsNullOrEmpty(grid.SortString) ? 0 : grid.SortString.Split(',').Length; } }

        public void Clear() { grid.SortString = ""; }
    }

    /// <summary>A column of the grid, shown by a DataGridView column bound to DataMember.</summary>
    public class GridEXColumn
    {
        private readonly GridEX grid;
        private string key = "";
        private string caption;
        private string dataMember = "";
        private bool visible = true;
        private EditType editType = EditType.Default;
        internal bool Defined;        // named by the layout (the code set its data member)
        internal object FilterValue;  // the filter row's value for this column

        internal GridEXColumn(GridEX grid, DataGridViewColumn shown)
        {
            this.grid = grid;
            Shown = shown;
        }

        internal DataGridViewColumn Shown { get; set; }

        internal void SetMember(string member, bool defined)
        {
            dataMember = member ?? "";
            Defined = defined;
        }

        public int Index { get { return grid.RootTable.Columns.IndexOf(this); } }
        public GridEX GridEX { get { return grid; } }

        public string Key
        {
            get { return string.IsNullOrEmpty(key) ? dataMember : key; }
            set { key = value ?? ""; Shown.Name = Key; }
        }

        public string Caption
        {
            get { return caption ?? dataMember; }
            set { caption = value; Shown.HeaderText = Caption; }
        }

        /// <summary>The field of the bound data this column shows.</summary>
        public string DataMember
        {
            get { return dataMember; }
            set
            {
                dataMember = value ?? "";
                Defined = true;
                grid.BindShown(this);
                if (caption == null) Shown.HeaderText = dataMember;
                if (string.IsNullOrEmpty(key)) Shown.Name = dataMember;
                grid.ColumnDefined();
                grid.ApplyVisible(this);
            }
        }

        public bool Visible
        {
            get { return visible; }
            set { visible = value; grid.ApplyVisible(this); }
        }

        private int width = -1;

        public int Width
        {
            get { return Shown.Width; }
            set { width = Math.Max(value, 2); Shown.Width = width; }
        }

        public EditType EditType
        {
            get { return editType; }
            set
            {
                editType = value;
                if (value == EditType.CheckBox && !(Shown is DataGridViewCheckBoxColumn)) grid.ReplaceShown(this, new DataGridViewCheckBoxColumn());
                grid.ApplyEditable();
            }
        }

        /// <summary>Takes the settings the code gave the column at the same position before the
        /// columns were rebuilt from a new data source (a layout keeps them across bindings).</summary>
        internal void TakeSettings(GridEXColumn old)
        {
            if (old.caption != null) Caption = old.caption;
            if (old.width > 0) Width = old.width;
            if (!old.visible) Visible = false;
            if (old.editType != EditType.Default) EditType = old.editType;
            FilterEditType = old.FilterEditType;
            SelectableCells = old.SelectableCells;
            FilterValue = old.FilterValue;
        }

        public FilterEditType FilterEditType { get; set; }
        public SelectableCells SelectableCells { get; set; }

        internal bool ShownVisible { get { return visible && (!grid.LayoutDefined || Defined); } }

        public override string ToString() { return Key; }
    }

    /// <summary>The columns of the root table, by position or by key. A position past the end adds
    /// empty columns up to it, as a layout holding those columns would have.</summary>
    public class GridEXColumnCollection : IEnumerable
    {
        private readonly GridEX grid;
        private readonly List<GridEXColumn> items = new List<GridEXColumn>();

        internal GridEXColumnCollection(GridEX grid) { this.grid = grid; }

        public int Count { get { return items.Count; } }

        public GridEXColumn this[int index]
        {
            get
            {
                if (index < 0) throw new ArgumentOutOfRangeException("index");
                while (items.Count <= index) Add("");
                return items[index];
            }
        }

        public GridEXColumn this[string key]
        {
            get
            {
                foreach (GridEXColumn c in items)
                    if (string.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase)) return c;
                foreach (GridEXColumn c in items)
                    if (string.Equals(c.DataMember, key, StringComparison.OrdinalIgnoreCase)) return c;
                return null;
            }
        }

        public int IndexOf(GridEXColumn column) { return items.IndexOf(column); }

        public bool Contains(string key) { return this[key] != null; }

        /// <summary>Adds a column showing the given field.</summary>
        public GridEXColumn Add(string dataMember)
        {
            return Add(dataMember, typeof(string), false);
        }

        internal GridEXColumn Add(string dataMember, Type type, bool defined)
        {
            DataGridViewColumn shown = type == typeof(bool)
                ? (DataGridViewColumn)new DataGridViewCheckBoxColumn()
                : new DataGridViewTextBoxColumn();
            shown.DataPropertyName = dataMember;
            shown.Name = dataMember;
            shown.HeaderText = dataMember;
            shown.SortMode = DataGridViewColumnSortMode.Automatic;
            GridEXColumn column = new GridEXColumn(grid, shown);
            column.SetMember(dataMember, defined);
            items.Add(column);
            grid.Columns.Add(shown);
            grid.ApplyVisible(column);
            return column;
        }

        internal void Clear()
        {
            items.Clear();
            grid.Columns.Clear();
        }

        internal GridEXColumn FromShown(int shownIndex)
        {
            if (shownIndex < 0 || shownIndex >= grid.Columns.Count) return null;
            DataGridViewColumn shown = grid.Columns[shownIndex];
            foreach (GridEXColumn c in items) if (c.Shown == shown) return c;
            return null;
        }

        internal GridEXColumn Find(object column)
        {
            if (column is GridEXColumn) return (GridEXColumn)column;
            if (column is string) return this[(string)column];
            return this[Convert.ToInt32(column)];
        }

        public IEnumerator GetEnumerator() { return items.GetEnumerator(); }
    }

    /// <summary>A row of the grid: a data row at a position, or the filter row.</summary>
    public class GridEXRow
    {
        private readonly GridEX grid;
        private readonly int position;

        internal GridEXRow(GridEX grid, int position, RowType rowType)
        {
            this.grid = grid;
            this.position = position;
            RowType = rowType;
            Cells = new GridEXCellCollection(this);
        }

        internal GridEX Grid { get { return grid; } }

        public RowType RowType { get; private set; }
        public GridEXCellCollection Cells { get; private set; }
        public int RowIndex { get { return position; } }
        public int Position { get { return position; } }
        /// <summary>The row's place counted from 1 (the row above the data rows counts first): callers
        /// read the current row as GetRow(AbsolutePosition - 1).</summary>
        public int AbsolutePosition { get { return position + 1; } }

        /// <summary>The bound item (a DataRowView for tables).</summary>
        public object DataRow
        {
            get
            {
                if (RowType != RowType.Record || position < 0 || position >= grid.Rows.Count) return null;
                return grid.Rows[position].DataBoundItem;
            }
        }

        public bool Selected
        {
            get { return RowType == RowType.Record && position >= 0 && position < grid.Rows.Count && grid.Rows[position].Selected; }
            set { if (RowType == RowType.Record && position >= 0 && position < grid.Rows.Count) grid.Rows[position].Selected = value; }
        }

        internal void ClearValues()
        {
            foreach (GridEXColumn c in grid.RootTable.Columns) c.FilterValue = null;
        }
    }

    /// <summary>The cells of one row, by column position or key.</summary>
    public class GridEXCellCollection : IEnumerable
    {
        private readonly GridEXRow row;
        internal GridEXCellCollection(GridEXRow row) { this.row = row; }

        public int Count { get { return row.Grid.RootTable.Columns.Count; } }

        public GridEXCell this[int index] { get { return new GridEXCell(row, row.Grid.RootTable.Columns[index]); } }

        public GridEXCell this[string key]
        {
            get
            {
                GridEXColumn column = row.Grid.RootTable.Columns[key];
                if (column == null) throw new ArgumentException("No column '" + key + "' in the grid.", "key");
                return new GridEXCell(row, column);
            }
        }

        public GridEXCell this[GridEXColumn column] { get { return new GridEXCell(row, column); } }

        public IEnumerator GetEnumerator()
        {
            foreach (GridEXColumn c in row.Grid.RootTable.Columns) yield return new GridEXCell(row, c);
        }
    }

    /// <summary>One cell: its value is read from and written to the bound item's field.</summary>
    public class GridEXCell
    {
        private readonly GridEXRow row;

        internal GridEXCell(GridEXRow row, GridEXColumn column)
        {
            this.row = row;
            Column = column;
        }

        public GridEXColumn Column { get; private set; }
        public GridEXRow Row { get { return row; } }

        public object Value
        {
            get
            {
                if (row.RowType == RowType.FilterRow) return Column.FilterValue;
                return row.Grid.ReadCell(row.Position, Column);
            }
            set
            {
                if (row.RowType == RowType.FilterRow)
                {
                    Column.FilterValue = value;
                    row.Grid.ApplyFilter();
                    return;
                }
                row.Grid.WriteCell(row.Position, Column, value);
            }
        }

        public string Text { get { object v = Value; return v == null ? "" : Convert.ToString(v); } }
    }
}
