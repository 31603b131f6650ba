namespace Bravara {
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public partial class H_Table_Parvane5Row : global::System.Data.DataRow {

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT27 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane5.TTTTT27Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTTT27\' in table \'H_Table_Parvane5\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT27Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Ersal {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane5.ErsalColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane5.ErsalColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Ersal2 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane5.Ersal2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.Ersal2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTTT26Null() {
                return this.IsNull(this.tableH_Table_Parvane5.TTTTT26Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTTT26Null() {
                this[this.tableH_Table_Parvane5.TTTTT26Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTTT27Null() {
                return this.IsNull(this.tableH_Table_Parvane5.TTTTT27Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTTT27Null() {
                this[this.tableH_Table_Parvane5.TTTTT27Column] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class H_Table_Parvane6Row : global::System.Data.DataRow {
            private H_Table_Parvane6DataTable tableH_Table_Parvane6;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal H_Table_Parvane6Row(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableH_Table_Parvane6 = ((H_Table_Parvane6DataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal Id {
                get {
                    return ((decimal)(this[this.tableH_Table_Parvane6.IdColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane6.IdColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_a {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.code_aColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane6.code_aColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_sh {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.code_shColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane6.code_shColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_b {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.code_bColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane6.code_bColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_da {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.code_daColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane6.code_daColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_dy {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.code_dyColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane6.code_dyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT1 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT1Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT1Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT3 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT3Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT4 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT4Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT4Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT5 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT5Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT5Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT6 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT6Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT6Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT7 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT7Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT7Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT8 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT8Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT8Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT9 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT9Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT9Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT10 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT10Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT10Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT11 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT11Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT11Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT12 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT12Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT12Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT13 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT13Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT13Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT14 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT14Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT14Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT15 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane6.TTTTTT15Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTTTT15\' in table \'H_Table_Parvane6\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT15Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT16 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT16Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT16Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT17 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT17Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT17Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT18 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT18Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT18Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT19 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT19Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT19Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT20 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT20Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT20Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT21 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT21Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT21Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT22 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT22Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT22Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT23 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT23Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT23Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT24 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT24Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT24Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT25 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT25Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT25Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT26 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT26Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT26Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT27 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT27Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT27Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT28 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT28Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT28Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT29 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT29Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT29Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT30 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT30Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT30Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT31 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT31Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT31Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT32 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT32Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT32Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT33 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT33Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT33Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT34 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT34Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT34Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT35 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT35Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT35Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT36 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT36Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT36Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT37 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT37Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT37Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT38 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT38Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT38Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT39 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT39Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT39Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT40 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT40Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT40Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT41 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT41Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT41Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT42 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT42Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT42Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT43 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT43Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT43Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT44 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT44Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT44Column] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTTT45 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane6.TTTTTT45Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.TTTTTT45Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Ersal {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane6.ErsalColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane6.ErsalColumn] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Ersal2 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane6.Ersal2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.Ersal2Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Ersal3 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane6.Ersal3Column]));
                }
                set {
                    this[this.tableH_Table_Parvane6.Ersal3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTTTTT15Null() {
                return this.IsNull(this.tableH_Table_Parvane6.TTTTTT15Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTTTTT15Null() {
                this[this.tableH_Table_Parvane6.TTTTTT15Column] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class H_Table_Parvane8Row : global::System.Data.DataRow {
            private H_Table_Parvane8DataTable tableH_Table_Parvane8;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal H_Table_Parvane8Row(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableH_Table_Parvane8 = ((H_Table_Parvane8DataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal Id {
                get {
                    return ((decimal)(this[this.tableH_Table_Parvane8.IdColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane8.IdColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_a {
                get {
                    return ((string)(this[this.tableH_Table_Parvane8.code_aColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane8.code_aColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_sh {
                get {
                    return ((string)(this[this.tableH_Table_Parvane8.code_shColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane8.code_shColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_b {
                get {
                    return ((string)(this[this.tableH_Table_Parvane8.code_bColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane8.code_bColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_da {
                get {
                    return ((string)(this[this.tableH_Table_Parvane8.code_daColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane8.code_daColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_dy {
                get {
                    return ((string)(this[this.tableH_Table_Parvane8.code_dyColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane8.code_dyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Onvan {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.OnvanColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Onvan\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.OnvanColumn] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string CodeP {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.CodePColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'CodeP\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.CodePColumn] = value;
                }
            }
 
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string BazdidKonande {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.BazdidKonandeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'BazdidKonande\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.BazdidKonandeColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string DateB {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.DateBColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'DateB\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.DateBColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Khadamat {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.KhadamatColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Khadamat\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.KhadamatColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ManbaeMABKH {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.ManbaeMABKHColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ManbaeMABKH\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.ManbaeMABKHColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MahaleVariz {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.MahaleVarizColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'MahaleVariz\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.MahaleVarizColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string EstelamAMZ {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.EstelamAMZColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'EstelamAMZ\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.EstelamAMZColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string PeshraftFiziki {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.PeshraftFizikiColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'PeshraftFiziki\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.PeshraftFizikiColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Mofad99 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.Mofad99Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Mofad99\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.Mofad99Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Formha16 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.Formha16Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Formha16\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.Formha16Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string SharhKh {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.SharhKhColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'SharhKh\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.SharhKhColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MizanAvarez {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.MizanAvarezColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'MizanAvarez\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.MizanAvarezColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MizanTakhfif {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.MizanTakhfifColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'MizanTakhfif\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.MizanTakhfifColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MizanVarizi {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.MizanVariziColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'MizanVarizi\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.MizanVariziColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string MohasebeABKH {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.MohasebeABKHColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'MohasebeABKH\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.MohasebeABKHColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string NameFE {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.NameFEColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'NameFE\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.NameFEColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Mobile {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.MobileColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Mobile\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.MobileColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ArzyabiNSNA {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane8.ArzyabiNSNAColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ArzyabiNSNA\' in table \'H_Table_Parvane8\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane8.ArzyabiNSNAColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsOnvanNull() {
                return this.IsNull(this.tableH_Table_Parvane8.OnvanColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetOnvanNull() {
                this[this.tableH_Table_Parvane8.OnvanColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCodePNull() {
                return this.IsNull(this.tableH_Table_Parvane8.CodePColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCodePNull() {
                this[this.tableH_Table_Parvane8.CodePColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsBazdidKonandeNull() {
                return this.IsNull(this.tableH_Table_Parvane8.BazdidKonandeColumn);
            }
        }
    }
}
