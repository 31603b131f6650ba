// Parts of the typed DataSet DataSetParvane that no piece holds: the row-change delegates and event
// classes, and the DataTable classes of the signatory tables and the barcode image table.
namespace Bravara {

    public partial class DataSetParvane {

        /// <summary>
        /// Each delegate here is the handler shape for one typed table's row-change notifications.
        /// It takes the sender and an event object of that table's own row-change class, so a
        /// handler written for H_Table_Parvane rows cannot be attached where H_Table_Parvane2 rows
        /// are raised.
        /// </summary>
        public delegate void H_Table_ParvaneRowChangeEventHandler(object sender, H_Table_ParvaneRowChangeEvent e);

        public delegate void H_Table_Parvane2RowChangeEventHandler(object sender, H_Table_Parvane2RowChangeEvent e);

        public delegate void H_Table_Parvane3RowChangeEventHandler(object sender, H_Table_Parvane3RowChangeEvent e);

        public delegate void H_Table_Parvane4RowChangeEventHandler(object sender, H_Table_Parvane4RowChangeEvent e);

        public delegate void H_Table_Parvane5RowChangeEventHandler(object sender, H_Table_Parvane5RowChangeEvent e);

        public delegate void H_Table_Parvane6RowChangeEventHandler(object sender, H_Table_Parvane6RowChangeEvent e);

        public delegate void H_Table_Parvane7RowChangeEventHandler(object sender, H_Table_Parvane7RowChangeEvent e);

        public delegate void H_Table_Parvane8RowChangeEventHandler(object sender, H_Table_Parvane8RowChangeEvent e);

        /// <summary>
        /// Same shape for amzakonadeganNazer rows; these delegates differ only in which event class
        /// they accept.
        /// </summary>
        public delegate void amzakonadeganNazerRowChangeEventHandler(object sender, amzakonadeganNazerRowChangeEvent e);

        /// <summary>
        /// Carries the changed row, already typed as H_Table_Parvane2Row, and the DataRowAction
        /// behind the change (for example Add, Change or Delete), so a handler reads the row
        /// without a cast. Both properties are get-only and set once in the constructor, and a null
        /// row is stored as given.
        /// </summary>
        public class H_Table_Parvane2RowChangeEvent : global::System.EventArgs {
            public H_Table_Parvane2RowChangeEvent(H_Table_Parvane2Row row, global::System.Data.DataRowAction action) {
                this.Row = row;
                this.Action = action;
            }
            public H_Table_Parvane2Row Row { get; }
            public global::System.Data.DataRowAction Action { get; }
        }

        /// <summary>
        /// Built the same way for H_Table_Parvane4Row: the object keeps the row and action handed
        /// to it and offers no way to change them afterwards.
        /// </summary>
        public class H_Table_Parvane4RowChangeEvent : global::System.EventArgs {
            public H_Table_Parvane4RowChangeEvent(H_Table_Parvane4Row row, global::System.Data.DataRowAction action) {
                this.Row = row;
                this.Action = action;
            }
            public H_Table_Parvane4Row Row { get; }
            public global::System.Data.DataRowAction Action { get; }
        }

        public partial class amzakonadeganDehyarDataTable : global::System.Data.TypedTableBase<amzakonadeganDehyarRow> {
        }

        public partial class amzakonadeganMaliDataTable : global::System.Data.TypedTableBase<amzakonadeganMaliRow> {
        }

        public partial class amzakonadeganMemariDataTable : global::System.Data.TypedTableBase<amzakonadeganMemariRow> {
        }

        public partial class amzakonadeganNazer1DataTable : global::System.Data.TypedTableBase<amzakonadeganNazer1Row> {
        }

        public partial class amzakonadeganTraraheSazeDataTable : global::System.Data.TypedTableBase<amzakonadeganTraraheSazeRow> {
        }

        public partial class Table_ImageBarcodeDataTable : global::System.Data.TypedTableBase<Table_ImageBarcodeRow> {
        }
    }
}
