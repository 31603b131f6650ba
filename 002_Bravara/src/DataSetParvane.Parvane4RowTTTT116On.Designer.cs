#pragma warning disable 1591

namespace Bravara {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public partial class H_Table_Parvane4Row : global::System.Data.DataRow {
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT116 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT116Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT116\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT116Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT117 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT117Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT117\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT117Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT118 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT118Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT118\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT118Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT119 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT119Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT119\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT119Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT120 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT120Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT120\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT120Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT121 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT121Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT121\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT121Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT122 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT122Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT122\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT122Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT123 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT123Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT123\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT123Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT124 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT124Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT124\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT124Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT125 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT125Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT125\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT125Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT126 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT126Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT126\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT126Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT127 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT127Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT127\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT127Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT128 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT128Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT128\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT128Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT129 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT129Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT129\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT129Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT130 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT130Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT130\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT130Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT131 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT131Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT131\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT131Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT132 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT132Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT132\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT132Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT133 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT133Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT133\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT133Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT134 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT134Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT134\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT134Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT135 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT135Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT135\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT135Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT136 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT136Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT136\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT136Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT137 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT137Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT137\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT137Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT138 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT138Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT138\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT138Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT139 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT139Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT139\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT139Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT140 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT140Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT140\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT140Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT141 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT141Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT141\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT141Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT142 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT142Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT142\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT142Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT143 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT143Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT143\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT143Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT144 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT144Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT144\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT144Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT145 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT145Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT145\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT145Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT146 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT146Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT146\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT146Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT147 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT147Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT147\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT147Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT148 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT148Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT148\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT148Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT149 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT149Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT149\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT149Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT150 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT150Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT150\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT150Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT151 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT151Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT151\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT151Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT152 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT152Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT152\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT152Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT153 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT153Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT153\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT153Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT154 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT154Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT154\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT154Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT155 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT155Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT155\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT155Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT156 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT156Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT156\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT156Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT157 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT157Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT157\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT157Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT158 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT158Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT158\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT158Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT159 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT159Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT159\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT159Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT160 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT160Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT160\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT160Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT161 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT161Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT161\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT161Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT162 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT162Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT162\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT162Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT163 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT163Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT163\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT163Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT164 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT164Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT164\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT164Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT165 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT165Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT165\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT165Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT166 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT166Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT166\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT166Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT167 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT167Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT167\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT167Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Ersal {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane4.ErsalColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane4.ErsalColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string DataColumn1 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.DataColumn1Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'DataColumn1\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.DataColumn1Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT107Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT107Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT107Null() {
                this[this.tableH_Table_Parvane4.TTTT107Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT168Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT168Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT168Null() {
                this[this.tableH_Table_Parvane4.TTTT168Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT169Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT169Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT169Null() {
                this[this.tableH_Table_Parvane4.TTTT169Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT170Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT170Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT170Null() {
                this[this.tableH_Table_Parvane4.TTTT170Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT171Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT171Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT171Null() {
                this[this.tableH_Table_Parvane4.TTTT171Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT172Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT172Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT172Null() {
                this[this.tableH_Table_Parvane4.TTTT172Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT173Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT173Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT173Null() {
                this[this.tableH_Table_Parvane4.TTTT173Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT174Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT174Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT174Null() {
                this[this.tableH_Table_Parvane4.TTTT174Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT108Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT108Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT108Null() {
                this[this.tableH_Table_Parvane4.TTTT108Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT109Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT109Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT109Null() {
                this[this.tableH_Table_Parvane4.TTTT109Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT110Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT110Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT110Null() {
                this[this.tableH_Table_Parvane4.TTTT110Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT111Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT111Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT111Null() {
                this[this.tableH_Table_Parvane4.TTTT111Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTT112Null() {
                return this.IsNull(this.tableH_Table_Parvane4.TTTT112Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTT112Null() {
                this[this.tableH_Table_Parvane4.TTTT112Column] = global::System.Convert.DBNull;
            }
        }
    }
}

#pragma warning restore 1591
