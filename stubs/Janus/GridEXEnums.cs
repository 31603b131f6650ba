// Stand-in for the enumerations and event types of Janus.Windows.GridEX that the suite names.
using System;
using System.ComponentModel;

namespace Janus.Windows.GridEX
{
    public enum InheritableBoolean { Default, True, False }
    public enum TextAlignment { Empty, Near, Center, Far }
    public enum VisualStyle { Standard, Office2003, Office2007, Office2010, VS2005 }
    public enum FilterMode { None, Automatic, Manual, Owner, Excel2003 }
    public enum FilterRowUpdateMode { WhenValueChanges, WhileTyping, WhenTextChanges, OnTextChanged }
    public enum FilterRowButtonStyle { None, ConditionOperatorDropDown, DropDownControl, ComboBox }
    public enum EditType { Default, NoEdit, TextBox, Combo, CheckBox }
    public enum FilterEditType { Default, NoEdit, TextBox, Condition, CheckBox }
    public enum TotalRowPosition { BottomFixed, BottomFixedInvisible }
    public enum EnterKeyBehavior { None, NextCell, NextRow, MoveToNextControl, MoveToNextCellWithColumnWrap, MoveToNewRecord }
    public enum FilterConditionOperator { Equal, Contains, BeginsWith }
    public enum UpdateMode { RowUpdate, CellUpdate }
    public enum CellSelectionMode { EntireRow, SingleCell }
    public enum RowHeaderContent { Selector, SelectorAndMarker, RowPosition, Position, Consecutive, SmartTag }
    public enum RowType { Record, FilterRow, NewRecord, TotalRow }
    public enum SelectableCells { AllCells, None }

    public delegate void RowActionEventHandler(object sender, RowActionEventArgs e);
    public delegate void RowLoadEventHandler(object sender, RowLoadEventArgs e);
    public delegate void ColumnActionEventHandler(object sender, ColumnActionEventArgs e);
    public delegate void EditingCellEventHandler(object sender, EditingCellEventArgs e);
    public delegate void CurrentCellChangingEventHandler(object sender, CurrentCellChangingEventArgs e);

    /// <summary>An action on one row (double click).</summary>
    public class RowActionEventArgs : EventArgs
    {
        public RowActionEventArgs(GridEXRow row) { Row = row; }
        public GridEXRow Row { get; private set; }
    }

    /// <summary>A row being loaded or formatted; Cancel drops it from view (LoadingRow).</summary>
    public class RowLoadEventArgs : CancelEventArgs
    {
        public RowLoadEventArgs(GridEXRow row) { Row = row; }
        public GridEXRow Row { get; private set; }
    }

    /// <summary>An action on one column (cell edited, value changed, drop down).</summary>
    public class ColumnActionEventArgs : EventArgs
    {
        public ColumnActionEventArgs(GridEXColumn column) { Column = column; }
        public GridEXColumn Column { get; private set; }
    }

    /// <summary>A cell about to be edited; Cancel keeps it from editing.</summary>
    public class EditingCellEventArgs : CancelEventArgs
    {
        public EditingCellEventArgs(GridEXColumn column, object value) { Column = column; Value = value; }
        public GridEXColumn Column { get; private set; }
        public object Value { get; set; }
    }

    /// <summary>The current cell about to move; Cancel keeps it where it is.</summary>
    public class CurrentCellChangingEventArgs : CancelEventArgs
    {
        public CurrentCellChangingEventArgs(GridEXRow row, GridEXColumn column) { Row = row; Column = column; }
        public GridEXRow Row { get; private set; }
        public GridEXColumn Column { get; private set; }
    }
}
