namespace Bravara {
    public partial class DataSetParvane : global::System.Data.DataSet {
        public partial class H_Table_Parvane4Row : global::System.Data.DataRow {

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT23 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT23Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT23Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT24 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT24Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT24Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT25 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT25Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT25Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT26 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT26Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT26Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT27 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT27Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT27Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT28 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT28Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT28Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT29 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT29Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT29Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT30 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT30Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT30Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT31 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT31Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT31Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT32 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT32Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT32Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT33 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT33Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT33Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT34 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT34Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT34Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT35 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT35Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT35Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT36 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT36Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT36Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT37 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT37Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT37Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT38 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT38Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT38Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT39 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT39Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT39Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT40 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT40Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT40Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT41 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT41Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT41Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT42 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT42Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT42Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT43 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT43Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT43Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT44 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT44Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT44Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT45 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT45Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT45Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT46 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT46Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT46Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT47 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT47Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT47Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT48 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT48Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT48Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT49 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT49Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT49Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT50 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT50Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT50Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT51 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT51Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT51Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT52 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT52Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT52Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT53 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT53Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT53Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT54 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT54Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT54Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT55 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT55Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT55Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT56 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT56Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT56Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT57 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT57Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT57Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT58 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT58Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT58Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT59 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT59Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT59Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT60 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT60Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT60Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT61 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT61Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT61Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT62 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT62Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT62Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT63 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT63Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT63Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT64 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT64Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT64Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT65 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT65Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT65Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT66 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT66Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT66Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT67 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT67Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT67Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT68 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT68Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT68Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT69 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT69Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT69Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT70 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT70Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT70Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT71 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT71Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT71Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT72 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT72Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT72Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT73 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT73Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT73Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT74 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT74Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT74Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT75 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT75Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT75Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT76 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT76Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT76Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT77 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT77Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT77Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT78 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT78Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT78Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT79 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT79Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT79Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT80 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT80Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT80Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT81 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT81Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT81Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT82 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT82Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT82Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT83 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT83Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT83Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT84 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT84Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT84Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT85 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT85Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT85Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT86 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT86Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT86Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT87 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT87Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT87Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT88 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT88Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT88Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT89 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT89Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT89Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT90 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT90Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT90Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT91 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT91Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT91Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT92 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT92Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT92Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT93 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT93Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT93Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT94 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT94Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT94Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT95 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT95Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT95Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT96 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT96Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT96Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT97 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT97Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT97Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT98 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT98Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT98Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT99 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT99Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT99Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT100 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT100Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT100Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT101 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT101Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT101Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT102 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT102Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT102Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT103 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT103Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT103Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT104 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT104Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT104Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT105 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT105Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT105Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT106 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT106Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT106Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT107 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT107Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT107\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT107Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT168 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT168Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT168\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT168Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT169 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT169Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT169\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT169Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT170 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT170Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT170\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT170Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT171 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT171Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT171\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT171Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT172 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT172Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT172\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT172Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT173 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT173Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT173\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT173Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT174 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT174Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT174\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT174Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT108 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT108Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT108\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT108Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT109 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT109Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT109\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT109Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT110 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT110Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT110\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT110Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT111 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT111Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT111\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT111Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT112 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT112Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT112\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT112Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT113 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT113Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT113\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT113Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT114 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT114Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT114\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT114Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT115 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane4.TTTT115Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTT115\' in table \'H_Table_Parvane4\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT115Column] = value;
                }
            }
        }
    }
}
