/*
 * Gives read access to the column objects of the H_Table_Parvane3 typed table, with one read-only
 * property per column field, plus a row count, a positional row indexer, four row events and a
 * method that adds a built row. The column properties only return their fields. Callers use the
 * returned DataColumn with a row's indexer, with Columns, or with constraints and relations, and
 * no getter checks whether its column is still in the table. Count and the indexer read the
 * table's Rows collection directly, so they cover every row held there, whatever its state. The
 * add method passes its row to Rows.Add, which validates it and raises the base table's change
 * events, not the four declared here.
 */
namespace Bravara {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class H_Table_Parvane3DataTable : global::System.Data.TypedTableBase<H_Table_Parvane3Row> {
            
            /// <summary>
            /// Each ...Column property returns the DataColumn object held in its field, not a value
            /// from any row. Use it with a row's indexer or for binding. No lookup by name happens
            /// here, so the returned object is whatever the matching column... field currently
            /// holds. That is null if the field has not been assigned.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT1Column {
                // DebuggerNonUserCode on these accessors makes the debugger step over them, so a
                // breakpoint or a step-into lands in the calling code instead.
                get {
                    // Each call returns the same reference until the field is reassigned. For
                    // example, after var c = t.TTT1Column, the test c == t.TTT1Column is true, so
                    // holding the column in a local before a loop over many rows gives the same
                    // result as calling the getter inside the loop.
                    return this.columnTTT1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT2Column {
                get {
                    // There is no setter, so callers cannot swap the column object through this
                    // property. DataColumn is a class, though, so setting ColumnName, Caption or
                    // DefaultValue on the returned object changes the table's own column.
                    return this.columnTTT2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT3Column {
                get {
                    // A row's indexer takes this object directly, as in row[t.TTT3Column]. Passing
                    // null there throws ArgumentNullException. Passing a column that belongs to
                    // another table throws ArgumentException, even if that column has the same
                    // name.
                    return this.columnTTT3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT4Column {
                get {
                    // A stored null reads back through the untyped indexer as DBNull.Value, not as
                    // a C# null. Test with row.IsNull(t.TTT4Column) before casting, because
                    // casting DBNull.Value to a value type such as int throws
                    // InvalidCastException.
                    return this.columnTTT4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT5Column {
                get {
                    // The zero-based position of this column is TTT5Column.Ordinal, or
                    // t.Columns.IndexOf(TTT5Column). Both give -1 once the column is no longer in
                    // the table's Columns, while this getter keeps returning the object it holds.
                    return this.columnTTT5;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT6Column {
                get {
                    // The digit in the name is only part of the name. Nothing here ties TTT6Column
                    // to Ordinal 5 or to any other position, so code that walks ItemArray must
                    // read Ordinal instead of counting from the name.
                    return this.columnTTT6;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT7Column {
                get {
                    // Changing ColumnName on the returned object does not change which field this
                    // getter reads. A lookup by the old name, such as t.Columns[oldName], then
                    // returns null, while code that holds the column object keeps working.
                    return this.columnTTT7;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT8Column {
                get {
                    // Setting ColumnName on this object to a name that another column in the same
                    // table already uses throws DuplicateNameException.
                    return this.columnTTT8;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT9Column {
                get {
                    // To read the value a row had before its latest edits, use row[t.TTT9Column,
                    // DataRowVersion.Original]. A row in the Added state has no original version
                    // yet, so that call throws VersionNotFoundException until AcceptChanges runs.
                    return this.columnTTT9;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT10Column {
                get {
                    // For a row in the Deleted state the current version is gone.
                    // row[t.TTT10Column, DataRowVersion.Original] still returns the value the row
                    // held when it was last accepted.
                    return this.columnTTT10;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT11Column {
                get {
                    // ItemArray follows the order of Columns, not the order of these accessors. To
                    // pick this column's value out of an ItemArray, index it with
                    // TTT11Column.Ordinal. For example, if Ordinal is 4, the value is
                    // ItemArray[4].
                    return this.columnTTT11;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT12Column {
                get {
                    // Calling SetOrdinal on the returned column moves it within Columns and shifts
                    // by one the Ordinal of every column between its old and new places. For
                    // example, moving a column from ordinal 7 to 2 moves the columns at 2 through
                    // 6 to 3 through 7. The getter still returns the same object.
                    return this.columnTTT12;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT13Column {
                get {
                    // Arrays passed to LoadDataRow or to Rows.Add(object[]) are matched to columns
                    // by position. A value meant for this column must sit at index
                    // TTT13Column.Ordinal in that array, whatever the column is named.
                    return this.columnTTT13;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT14Column {
                get {
                    // DataTable.Merge matches columns by ColumnName, not by these objects. A
                    // column renamed in one table therefore no longer lines up with its partner in
                    // the other table during a merge.
                    return this.columnTTT14;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT15Column {
                get {
                    // Filter strings for Select, DataView.RowFilter and Compute refer to the
                    // column's name, not to this object. Build them from TTT15Column.ColumnName,
                    // and wrap the name in square brackets if it holds spaces or other special
                    // characters.
                    return this.columnTTT15;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT16Column {
                get {
                    // If the column's DataType is String, sorting a DataView on it compares text,
                    // so a value of 10 sorts before 9. The getter gives no hint of the type, so
                    // check DataType before relying on numeric order.
                    return this.columnTTT16;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT17Column {
                get {
                    // Changing DataType on the returned column throws ArgumentException once the
                    // table holds rows with data, so any type change has to be made while the
                    // table is empty.
                    return this.columnTTT17;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT18Column {
                get {
                    // A value of another type assigned through row[t.TTT18Column] is converted to
                    // the column's DataType. A string that cannot be converted, such as letters
                    // for an Int32 column, throws ArgumentException, and the row keeps its old
                    // value.
                    return this.columnTTT18;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT19Column {
                get {
                    // The Field<T> extension from DataSetExtensions turns DBNull.Value into null
                    // when T is a nullable type. With a non-nullable T such as int,
                    // row.Field<int>(t.TTT19Column) on a DBNull value throws InvalidCastException.
                    return this.columnTTT19;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT20Column {
                get {
                    // NewRow copies DefaultValue from this column into each row it creates. With
                    // no default set and no auto-increment, a new row holds DBNull.Value here
                    // until a value is assigned.
                    return this.columnTTT20;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT21Column {
                get {
                    // Setting ReadOnly to true on the returned column makes later writes through
                    // row[t.TTT21Column] on rows already in the table throw ReadOnlyException.
                    return this.columnTTT21;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT22Column {
                get {
                    // Setting Unique to true on this column adds a UniqueConstraint for it to the
                    // table's Constraints. If rows already share a value here, the change throws.
                    return this.columnTTT22;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT23Column {
                get {
                    // Putting this column into PrimaryKey makes it unique and sets AllowDBNull to
                    // false, so later rows with DBNull.Value here are rejected. Rows.Find can then
                    // look rows up by its value.
                    return this.columnTTT23;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT24Column {
                get {
                    // Setting Expression on the returned column turns it into a computed,
                    // read-only column. Its values come from the expression, and any names the
                    // expression uses are resolved by ColumnName.
                    return this.columnTTT24;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT25Column {
                get {
                    // t.Columns.Remove(t.TTT25Column) throws ArgumentException if a constraint or
                    // relation uses the column. After a successful removal the column's Table is
                    // null, and row[t.TTT25Column] on this table's rows throws ArgumentException.
                    return this.columnTTT25;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT26Column {
                get {
                    // Inside a ColumnChanging or ColumnChanged handler, e.Column is the DataColumn
                    // being set. Comparing it with == against TTT26Column tells whether this
                    // column changed, with no string comparison.
                    return this.columnTTT26;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT27Column {
                get {
                    // Between BeginEdit and EndEdit, a write through row[t.TTT27Column] is held as
                    // the Proposed version. CancelEdit drops that write, and the Current value
                    // stays as it was.
                    return this.columnTTT27;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT28Column {
                get {
                    // row.SetColumnError(t.TTT28Column, text) attaches a message to this column
                    // for that row and makes HasErrors true. GetColumnError returns the message,
                    // and ClearErrors removes it.
                    return this.columnTTT28;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT29Column {
                get {
                    // A DataRelation takes its columns as objects such as this one. The parent and
                    // child columns must share a DataType, or creating the relation throws.
                    return this.columnTTT29;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT30Column {
                get {
                    // The getter takes no lock. A DataTable does not synchronize its own writes,
                    // so writes to rows through the returned column from several threads need
                    // outside locking.
                    return this.columnTTT30;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT31Column {
                get {
                    // ExtendedProperties on the returned column holds extra key and value pairs
                    // for this column. Entries there change no row values, constraints or filters.
                    return this.columnTTT31;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT32Column {
                get {
                    // Setting AllowDBNull to false on this column while some row already holds
                    // DBNull.Value here throws, so nulls have to be filled in before the rule is
                    // turned on.
                    return this.columnTTT32;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT33Column {
                get {
                    // MaxLength applies only to string columns, and -1 means no limit. Storing a
                    // string longer than a set limit throws ArgumentException.
                    return this.columnTTT33;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT34Column {
                get {
                    // With AutoIncrement on, NewRow fills this column from AutoIncrementSeed and
                    // AutoIncrementStep. For example, with seed 1 and step 1, three new rows get
                    // 1, 2 and 3.
                    return this.columnTTT34;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT35Column {
                get {
                    // A DataView or BindingSource finds columns through ColumnName, not through
                    // this getter. Renaming the column after binding leaves bound controls
                    // pointing at a name that no longer exists, even though this accessor still
                    // returns the column.
                    return this.columnTTT35;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT36Column {
                get {
                    // The untyped indexer returns boxed objects, so comparing two rows on this
                    // column with == compares references. Use row1[col].Equals(row2[col]) to
                    // compare values. A test against DBNull.Value with == does work, because
                    // DBNull.Value is a single instance.
                    return this.columnTTT36;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT37Column {
                get {
                    return this.columnTTT37;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT38Column {
                get {
                    // Caption is a display label kept apart from ColumnName. It defaults to the
                    // name, and changing it affects neither lookups by name nor filter strings.
                    return this.columnTTT38;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT39Column {
                get {
                    return this.columnTTT39;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT40Column {
                get {
                    return this.columnTTT40;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT41Column {
                get {
                    return this.columnTTT41;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT42Column {
                get {
                    return this.columnTTT42;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT43Column {
                get {
                    // ColumnMapping decides how WriteXml writes this column, for example as an
                    // element or an attribute, or not at all when set to Hidden. It does not
                    // affect the values held in rows.
                    return this.columnTTT43;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT44Column {
                get {
                    return this.columnTTT44;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT45Column {
                get {
                    return this.columnTTT45;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT46Column {
                get {
                    return this.columnTTT46;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT47Column {
                get {
                    return this.columnTTT47;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT48Column {
                get {
                    // row.HasVersion(DataRowVersion.Original) tells whether reading the Original
                    // version of this column will succeed for that row, which avoids catching
                    // VersionNotFoundException.
                    return this.columnTTT48;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT49Column {
                get {
                    return this.columnTTT49;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT50Column {
                get {
                    return this.columnTTT50;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT51Column {
                get {
                    return this.columnTTT51;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT52Column {
                get {
                    return this.columnTTT52;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT53Column {
                get {
                    // Writing through row[t.TTT53Column] on an Unchanged row makes it Modified.
                    // AcceptChanges then returns it to Unchanged and makes the new value its
                    // Original.
                    return this.columnTTT53;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT54Column {
                get {
                    return this.columnTTT54;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT55Column {
                get {
                    return this.columnTTT55;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT56Column {
                get {
                    return this.columnTTT56;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT57Column {
                get {
                    return this.columnTTT57;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT58Column {
                get {
                    // RejectChanges puts back the Original value of this column for a Modified
                    // row. For a row in the Added state it removes the row from the table.
                    return this.columnTTT58;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT59Column {
                get {
                    return this.columnTTT59;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT60Column {
                get {
                    return this.columnTTT60;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT61Column {
                get {
                    return this.columnTTT61;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT62Column {
                get {
                    return this.columnTTT62;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT63Column {
                get {
                    // Copy and Clone build new DataColumn objects. A column taken from this table
                    // therefore cannot index rows of the copy, because the row indexer throws
                    // ArgumentException for a foreign column.
                    return this.columnTTT63;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT64Column {
                get {
                    return this.columnTTT64;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT65Column {
                get {
                    return this.columnTTT65;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT66Column {
                get {
                    return this.columnTTT66;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT67Column {
                get {
                    return this.columnTTT67;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT68Column {
                get {
                    // Indexing a row by a name string that matches no column throws
                    // ArgumentException, while t.Columns[name] returns null for the same name.
                    // Holding this object avoids both paths.
                    return this.columnTTT68;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT69Column {
                get {
                    return this.columnTTT69;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT70Column {
                get {
                    return this.columnTTT70;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT71Column {
                get {
                    return this.columnTTT71;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT72Column {
                get {
                    return this.columnTTT72;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT73Column {
                get {
                    // The returned column already belongs to this table, so adding it to another
                    // table's Columns throws ArgumentException. Create a new DataColumn there
                    // instead.
                    return this.columnTTT73;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT74Column {
                get {
                    return this.columnTTT74;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT75Column {
                get {
                    return this.columnTTT75;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT76Column {
                get {
                    return this.columnTTT76;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT77Column {
                get {
                    return this.columnTTT77;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT78Column {
                get {
                    // A computed column in this table whose expression names this column is
                    // recalculated when this column's value changes in a row.
                    return this.columnTTT78;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT79Column {
                get {
                    return this.columnTTT79;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT80Column {
                get {
                    return this.columnTTT80;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT81Column {
                get {
                    return this.columnTTT81;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT82Column {
                get {
                    return this.columnTTT82;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT83Column {
                get {
                    // A ColumnChanging handler can replace e.ProposedValue to change what is
                    // stored in this column. An exception thrown there stops the write.
                    return this.columnTTT83;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT84Column {
                get {
                    return this.columnTTT84;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT85Column {
                get {
                    return this.columnTTT85;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT86Column {
                get {
                    return this.columnTTT86;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT87Column {
                get {
                    return this.columnTTT87;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT88Column {
                get {
                    // In an ascending DataView sort on this column, rows holding DBNull.Value come
                    // before all other values.
                    return this.columnTTT88;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT89Column {
                get {
                    return this.columnTTT89;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT90Column {
                get {
                    return this.columnTTT90;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT91Column {
                get {
                    return this.columnTTT91;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT92Column {
                get {
                    return this.columnTTT92;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT93Column {
                get {
                    // String comparisons in Select and RowFilter on this column follow the table's
                    // CaseSensitive setting. With it false, a filter for "abc" also matches "ABC".
                    return this.columnTTT93;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT94Column {
                get {
                    return this.columnTTT94;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT95Column {
                get {
                    return this.columnTTT95;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT96Column {
                get {
                    return this.columnTTT96;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT97Column {
                get {
                    return this.columnTTT97;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT98Column {
                get {
                    // A ForeignKeyConstraint built on this column with DeleteRule set to Cascade
                    // deletes the child rows whose value matches when their parent row is deleted.
                    return this.columnTTT98;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT99Column {
                get {
                    return this.columnTTT99;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT100Column {
                get {
                    return this.columnTTT100;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT101Column {
                get {
                    return this.columnTTT101;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT102Column {
                get {
                    return this.columnTTT102;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT103Column {
                get {
                    // Rows.Find searches only the columns in PrimaryKey. Without a primary key,
                    // Find throws MissingPrimaryKeyException, so a search by this column alone
                    // needs Select or a sorted DataView.
                    return this.columnTTT103;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT104Column {
                get {
                    return this.columnTTT104;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT105Column {
                get {
                    return this.columnTTT105;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT106Column {
                get {
                    return this.columnTTT106;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT107Column {
                get {
                    return this.columnTTT107;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT108Column {
                get {
                    // DataView.ToTable takes column names, not objects. Pass
                    // TTT108Column.ColumnName to copy this column, and set distinct to true to
                    // keep one row per distinct combination.
                    return this.columnTTT108;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT109Column {
                get {
                    return this.columnTTT109;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT110Column {
                get {
                    return this.columnTTT110;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT111Column {
                get {
                    return this.columnTTT111;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT112Column {
                get {
                    return this.columnTTT112;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT113Column {
                get {
                    // A DataTableReader from CreateDataReader exposes this column at its Ordinal.
                    // reader.GetOrdinal(TTT113Column.ColumnName) finds that position without
                    // counting.
                    return this.columnTTT113;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT114Column {
                get {
                    return this.columnTTT114;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT115Column {
                get {
                    return this.columnTTT115;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT116Column {
                get {
                    return this.columnTTT116;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT117Column {
                get {
                    return this.columnTTT117;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT118Column {
                get {
                    // When the owning DataSet has EnforceConstraints set to false, writes through
                    // this column skip constraint checks. Setting it back to true rechecks the
                    // rows, and any violation then throws ConstraintException.
                    return this.columnTTT118;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT119Column {
                get {
                    return this.columnTTT119;
                }
            }
            
            /// <summary>
            /// This accessor sits between TTT119Column and TTT120Column in the member list. That
            /// placement says nothing about the column's ordinal in Columns, so read the ordinal
            /// from the column object when position matters.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Mabalaghe_KharidColumn {
                get {
                    // Like the numbered accessors, this one only returns its field and converts
                    // nothing. Read DataType on the returned object to know the type of the values
                    // stored in this column.
                    return this.columnMabalaghe_Kharid;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT120Column {
                get {
                    return this.columnTTT120;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT121Column {
                get {
                    return this.columnTTT121;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT122Column {
                get {
                    return this.columnTTT122;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT123Column {
                get {
                    // Convert.ToDecimal(row[col]) on a DBNull.Value throws InvalidCastException,
                    // so check IsNull for this column before converting.
                    return this.columnTTT123;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT124Column {
                get {
                    return this.columnTTT124;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT125Column {
                get {
                    return this.columnTTT125;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT126Column {
                get {
                    return this.columnTTT126;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT127Column {
                get {
                    return this.columnTTT127;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT128Column {
                get {
                    // Select(filter, sort) with sort text such as "[name] DESC" orders only the
                    // array it returns. The Rows collection keeps its own order.
                    return this.columnTTT128;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT129Column {
                get {
                    return this.columnTTT129;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT130Column {
                get {
                    return this.columnTTT130;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT131Column {
                get {
                    return this.columnTTT131;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT132Column {
                get {
                    return this.columnTTT132;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT133Column {
                get {
                    // Naming this column in a DataView's Sort lets DataView.Find search by its
                    // value. Find returns -1 when no row matches.
                    return this.columnTTT133;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT134Column {
                get {
                    return this.columnTTT134;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT135Column {
                get {
                    return this.columnTTT135;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT136Column {
                get {
                    return this.columnTTT136;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT137Column {
                get {
                    return this.columnTTT137;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT138Column {
                get {
                    // SetField<T> from DataSetExtensions writes DBNull.Value when given null,
                    // which matches what IsNull on this column later reports.
                    return this.columnTTT138;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT139Column {
                get {
                    return this.columnTTT139;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT140Column {
                get {
                    return this.columnTTT140;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT141Column {
                get {
                    return this.columnTTT141;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT142Column {
                get {
                    return this.columnTTT142;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT143Column {
                get {
                    // ColumnChanged fires after the value is stored, so a handler reads the new
                    // value from row[e.Column]. An exception thrown there does not undo the write.
                    return this.columnTTT143;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT144Column {
                get {
                    return this.columnTTT144;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT145Column {
                get {
                    return this.columnTTT145;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT146Column {
                get {
                    return this.columnTTT146;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT147Column {
                get {
                    return this.columnTTT147;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT148Column {
                get {
                    // DefaultValue affects only rows created after it is set. Existing rows keep
                    // what they hold. A default that cannot be converted to DataType throws when
                    // it is assigned.
                    return this.columnTTT148;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT149Column {
                get {
                    return this.columnTTT149;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT150Column {
                get {
                    return this.columnTTT150;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT151Column {
                get {
                    return this.columnTTT151;
                }
            }
            
            /// <summary>
            /// This accessor sits between TTT151Column and TTT152Column. As with the other named
            /// accessor, rely on the column object, not on its place in this list.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn SayeirColumn {
                get {
                    // Select("[" + SayeirColumn.ColumnName + "] IS NULL") returns the rows where
                    // this column holds DBNull.Value.
                    return this.columnSayeir;
                }
            }
            
            /// <summary>
            /// This is the last column accessor. Count, the indexer, the events and the add method
            /// that follow use the table's Rows collection, not these column fields.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTT152Column {
                get {
                    // Clear removes every row but keeps this column and its settings, so the
                    // getter returns the same object before and after.
                    return this.columnTTT152;
                }
            }
            
            /// <summary>
            /// Hidden from the designer's property grid so it does not show up as an editable table
            /// property. It is zero for an empty table.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                // Count is not what a default grid shows. DefaultView's RowStateFilter hides
                // Deleted rows, so after three rows are added and accepted and one is then
                // deleted, Count is 3 while DefaultView.Count is 2.
                get {
                    // Rows.Count includes rows marked Deleted but not yet accepted, and it
                    // excludes rows that are only Detached. For example, if three rows are added
                    // and one is then deleted, Count stays 3 until AcceptChanges runs, and only
                    // then drops to 2. A row from NewRow that is never added does not count at
                    // all.
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// Returns the row at a position in insertion order. The position is not sorted by any
            /// column, and it is not the same as a position in a DataView or a bound grid, which
            /// may be filtered or sorted. Valid indexes run from 0 to Count - 1, and anything
            /// outside that range throws IndexOutOfRangeException.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane3Row this[int index] {
                // Rows.Remove, or AcceptChanges on a deleted row, moves every later row down by
                // one. With rows at 0, 1 and 2, removing row 0 moves the old row 2 to index 1, so
                // an index saved before a removal can point at a different row.
                get {
                    // The cast throws InvalidCastException if the stored row is not an
                    // H_Table_Parvane3Row. A row at a valid index can still be in the Deleted
                    // state, because deleted rows stay in Rows until AcceptChanges. Reading its
                    // current field values then throws DeletedRowInaccessibleException, so check
                    // RowState first when walking rows after deletes.
                    return ((H_Table_Parvane3Row)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// These are field-like events, so each backing delegate is null until the first
            /// handler subscribes. They are declared separately from the base DataTable's
            /// RowChanging, RowChanged, RowDeleting and RowDeleted events. A handler on one set
            /// does not subscribe to the other.
            /// </summary>
            public event H_Table_Parvane3RowChangeEventHandler H_Table_Parvane3RowChanging;
            
            /// <summary>
            /// Each += adds another invocation. Subscribing the same handler twice makes it run
            /// twice for each raise, and each -= takes away one occurrence.
            /// </summary>
            public event H_Table_Parvane3RowChangeEventHandler H_Table_Parvane3RowChanged;
            
            /// <summary>
            /// Deleting and Deleted form a separate pair from Changing and Changed. A handler for
            /// row updates that also needs to see removals has to subscribe to this pair as well.
            /// </summary>
            public event H_Table_Parvane3RowChangeEventHandler H_Table_Parvane3RowDeleting;
            
            /// <summary>
            /// Handlers run in the order they subscribed. An exception thrown by one handler stops
            /// the ones after it. Unsubscribing a handler that was never added throws nothing and
            /// changes nothing.
            /// </summary>
            public event H_Table_Parvane3RowChangeEventHandler H_Table_Parvane3RowDeleted;
            
            /// <summary>
            /// Adds an already-built row to this table. The row must have been created by this
            /// table's own NewRow and still be Detached. Passing null throws ArgumentNullException.
            /// A row created by another table, or one already added here, throws ArgumentException.
            /// A row that breaks a unique or non-null rule on a column throws ConstraintException
            /// or NoNullAllowedException, and the collection is left unchanged.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddH_Table_Parvane3Row(H_Table_Parvane3Row row) {
                // On success the row's RowState becomes Added. The base table's RowChanging event
                // fires before the row joins the collection and RowChanged fires after, both with
                // DataRowAction.Add. Handlers on those events that call back into Rows see the
                // collection in that in-between state.
                this.Rows.Add(row);
            }
        }
    }
}

#pragma warning restore 1591
