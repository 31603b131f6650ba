namespace Bravara {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    
    public partial class DataSetParvane : global::System.Data.DataSet {
        
        public partial class H_Table_Parvane7Row : global::System.Data.DataRow {
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_sh {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.code_shColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane7.code_shColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_b {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.code_bColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane7.code_bColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_da {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.code_daColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane7.code_daColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_dy {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.code_dyColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane7.code_dyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT1 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT1Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT1Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT3 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT3Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT4 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT4Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT4Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT5 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT5Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT5Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT6 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT6Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT6Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT7 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT7Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTTTTT7\' in table \'H_Table_Parvane7\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT7Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT8 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT8Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT8Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT9 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT9Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT9Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT10 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT10Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT10Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT11 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT11Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT11Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT12 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT12Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT12Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT13 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT13Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT13Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT14 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT14Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT14Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT15 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT15Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT15Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT16 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT16Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT16Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT17 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT17Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT17Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT18 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT18Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT18Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT19 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT19Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT19Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT20 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT20Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT20Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT21 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT21Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT21Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT22 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT22Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT22Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT23 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT23Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT23Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT24 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT24Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT24Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT25 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT25Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT25Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT26 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT26Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT26Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT27 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT27Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT27Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT28 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT28Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT28Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT29 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT29Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT29Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT30 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT30Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT30Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT31 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT31Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT31Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT32 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT32Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT32Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT33 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT33Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT33Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT34 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT34Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT34Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT35 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT35Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT35Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT36 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT36Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT36Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT37 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT37Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT37Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT38 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT38Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT38Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT39 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT39Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT39Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT40 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT40Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT40Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT41 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT41Column]));
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT41Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT42 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT42Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTTTTT42\' in table \'H_Table_Parvane7\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT42Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Ersal {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane7.ErsalColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane7.ErsalColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT43 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT43Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTTTTT43\' in table \'H_Table_Parvane7\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT43Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT44 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT44Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTTTTT44\' in table \'H_Table_Parvane7\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT44Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT45 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT45Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTTTTT45\' in table \'H_Table_Parvane7\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT45Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT46 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT46Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTTTTT46\' in table \'H_Table_Parvane7\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT46Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT47 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT47Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTTTTT47\' in table \'H_Table_Parvane7\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT47Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTTT48 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane7.TTTTTTT48Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTTTTT48\' in table \'H_Table_Parvane7\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane7.TTTTTTT48Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool chekP {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane7.chekPColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane7.chekPColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTTTTT7Null() {
                return this.IsNull(this.tableH_Table_Parvane7.TTTTTTT7Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTTTTT7Null() {
                this[this.tableH_Table_Parvane7.TTTTTTT7Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTTTTT42Null() {
                return this.IsNull(this.tableH_Table_Parvane7.TTTTTTT42Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTTTTT42Null() {
                this[this.tableH_Table_Parvane7.TTTTTTT42Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTTTTT43Null() {
                return this.IsNull(this.tableH_Table_Parvane7.TTTTTTT43Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTTTTT43Null() {
                this[this.tableH_Table_Parvane7.TTTTTTT43Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTTTTT44Null() {
                return this.IsNull(this.tableH_Table_Parvane7.TTTTTTT44Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTTTTT44Null() {
                this[this.tableH_Table_Parvane7.TTTTTTT44Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTTTTT45Null() {
                return this.IsNull(this.tableH_Table_Parvane7.TTTTTTT45Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTTTTT45Null() {
                this[this.tableH_Table_Parvane7.TTTTTTT45Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTTTTT46Null() {
                return this.IsNull(this.tableH_Table_Parvane7.TTTTTTT46Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTTTTT46Null() {
                this[this.tableH_Table_Parvane7.TTTTTTT46Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTTTTT47Null() {
                return this.IsNull(this.tableH_Table_Parvane7.TTTTTTT47Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTTTTT47Null() {
                this[this.tableH_Table_Parvane7.TTTTTTT47Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTTTTT48Null() {
                return this.IsNull(this.tableH_Table_Parvane7.TTTTTTT48Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTTTTT48Null() {
                this[this.tableH_Table_Parvane7.TTTTTTT48Column] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class Table_ImageBarcodeRow : global::System.Data.DataRow {
            private Table_ImageBarcodeDataTable tableTable_ImageBarcode;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal Table_ImageBarcodeRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableTable_ImageBarcode = ((Table_ImageBarcodeDataTable)(this.Table));
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int IdKarbar {
                get {
                    return ((int)(this[this.tableTable_ImageBarcode.IdKarbarColumn]));
                }
                set {
                    this[this.tableTable_ImageBarcode.IdKarbarColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte[] imgbarcod {
                get {
                    try {
                        return ((byte[])(this[this.tableTable_ImageBarcode.imgbarcodColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'imgbarcod\' in table \'Table_ImageBarcode\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableTable_ImageBarcode.imgbarcodColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsimgbarcodNull() {
                return this.IsNull(this.tableTable_ImageBarcode.imgbarcodColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetimgbarcodNull() {
                this[this.tableTable_ImageBarcode.imgbarcodColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class amzakonadeganMemariRow : global::System.Data.DataRow {
            private amzakonadeganMemariDataTable tableamzakonadeganMemari;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal amzakonadeganMemariRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableamzakonadeganMemari = ((amzakonadeganMemariDataTable)(this.Table));
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int code {
                get {
                    return ((int)(this[this.tableamzakonadeganMemari.codeColumn]));
                }
                set {
                    this[this.tableamzakonadeganMemari.codeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string amzakonade {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganMemari.amzakonadeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'amzakonade\' in table \'amzakonadeganMemari\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganMemari.amzakonadeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string semat {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganMemari.sematColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'semat\' in table \'amzakonadeganMemari\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganMemari.sematColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string name {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganMemari.nameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'name\' in table \'amzakonadeganMemari\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganMemari.nameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string date_as {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganMemari.date_asColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'date_as\' in table \'amzakonadeganMemari\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganMemari.date_asColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string date_ta {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganMemari.date_taColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'date_ta\' in table \'amzakonadeganMemari\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganMemari.date_taColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_a {
                get {
                    return ((string)(this[this.tableamzakonadeganMemari.code_aColumn]));
                }
                set {
                    this[this.tableamzakonadeganMemari.code_aColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_sh {
                get {
                    return ((string)(this[this.tableamzakonadeganMemari.code_shColumn]));
                }
                set {
                    this[this.tableamzakonadeganMemari.code_shColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_b {
                get {
                    return ((string)(this[this.tableamzakonadeganMemari.code_bColumn]));
                }
                set {
                    this[this.tableamzakonadeganMemari.code_bColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_da {
                get {
                    return ((string)(this[this.tableamzakonadeganMemari.code_daColumn]));
                }
                set {
                    this[this.tableamzakonadeganMemari.code_daColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_dy {
                get {
                    return ((string)(this[this.tableamzakonadeganMemari.code_dyColumn]));
                }
                set {
                    this[this.tableamzakonadeganMemari.code_dyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool AsKarbar {
                get {
                    return ((bool)(this[this.tableamzakonadeganMemari.AsKarbarColumn]));
                }
                set {
                    this[this.tableamzakonadeganMemari.AsKarbarColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string AsEmza {
                get {
                    return ((string)(this[this.tableamzakonadeganMemari.AsEmzaColumn]));
                }
                set {
                    this[this.tableamzakonadeganMemari.AsEmzaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte[] amza {
                get {
                    try {
                        return ((byte[])(this[this.tableamzakonadeganMemari.amzaColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'amza\' in table \'amzakonadeganMemari\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganMemari.amzaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsamzakonadeNull() {
                return this.IsNull(this.tableamzakonadeganMemari.amzakonadeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetamzakonadeNull() {
                this[this.tableamzakonadeganMemari.amzakonadeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IssematNull() {
                return this.IsNull(this.tableamzakonadeganMemari.sematColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetsematNull() {
                this[this.tableamzakonadeganMemari.sematColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsnameNull() {
                return this.IsNull(this.tableamzakonadeganMemari.nameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetnameNull() {
                this[this.tableamzakonadeganMemari.nameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Isdate_asNull() {
                return this.IsNull(this.tableamzakonadeganMemari.date_asColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setdate_asNull() {
                this[this.tableamzakonadeganMemari.date_asColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Isdate_taNull() {
                return this.IsNull(this.tableamzakonadeganMemari.date_taColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setdate_taNull() {
                this[this.tableamzakonadeganMemari.date_taColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsamzaNull() {
                return this.IsNull(this.tableamzakonadeganMemari.amzaColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetamzaNull() {
                this[this.tableamzakonadeganMemari.amzaColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class amzakonadeganTraraheSazeRow : global::System.Data.DataRow {
            private amzakonadeganTraraheSazeDataTable tableamzakonadeganTraraheSaze;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal amzakonadeganTraraheSazeRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableamzakonadeganTraraheSaze = ((amzakonadeganTraraheSazeDataTable)(this.Table));
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int code {
                get {
                    return ((int)(this[this.tableamzakonadeganTraraheSaze.codeColumn]));
                }
                set {
                    this[this.tableamzakonadeganTraraheSaze.codeColumn] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
