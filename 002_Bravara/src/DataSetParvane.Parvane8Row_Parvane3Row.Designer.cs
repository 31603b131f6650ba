namespace Bravara {
    
    
    public partial class DataSetParvane : global::System.Data.DataSet {
        public partial class H_Table_Parvane8Row : global::System.Data.DataRow {
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetBazdidKonandeNull() {
                this[this.tableH_Table_Parvane8.BazdidKonandeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsDateBNull() {
                return this.IsNull(this.tableH_Table_Parvane8.DateBColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetDateBNull() {
                this[this.tableH_Table_Parvane8.DateBColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKhadamatNull() {
                return this.IsNull(this.tableH_Table_Parvane8.KhadamatColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKhadamatNull() {
                this[this.tableH_Table_Parvane8.KhadamatColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsManbaeMABKHNull() {
                return this.IsNull(this.tableH_Table_Parvane8.ManbaeMABKHColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetManbaeMABKHNull() {
                this[this.tableH_Table_Parvane8.ManbaeMABKHColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMahaleVarizNull() {
                return this.IsNull(this.tableH_Table_Parvane8.MahaleVarizColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMahaleVarizNull() {
                this[this.tableH_Table_Parvane8.MahaleVarizColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsEstelamAMZNull() {
                return this.IsNull(this.tableH_Table_Parvane8.EstelamAMZColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetEstelamAMZNull() {
                this[this.tableH_Table_Parvane8.EstelamAMZColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPeshraftFizikiNull() {
                return this.IsNull(this.tableH_Table_Parvane8.PeshraftFizikiColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetPeshraftFizikiNull() {
                this[this.tableH_Table_Parvane8.PeshraftFizikiColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMofad99Null() {
                return this.IsNull(this.tableH_Table_Parvane8.Mofad99Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMofad99Null() {
                this[this.tableH_Table_Parvane8.Mofad99Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsFormha16Null() {
                return this.IsNull(this.tableH_Table_Parvane8.Formha16Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetFormha16Null() {
                this[this.tableH_Table_Parvane8.Formha16Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSharhKhNull() {
                return this.IsNull(this.tableH_Table_Parvane8.SharhKhColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSharhKhNull() {
                this[this.tableH_Table_Parvane8.SharhKhColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMizanAvarezNull() {
                return this.IsNull(this.tableH_Table_Parvane8.MizanAvarezColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMizanAvarezNull() {
                this[this.tableH_Table_Parvane8.MizanAvarezColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMizanTakhfifNull() {
                return this.IsNull(this.tableH_Table_Parvane8.MizanTakhfifColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMizanTakhfifNull() {
                this[this.tableH_Table_Parvane8.MizanTakhfifColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMizanVariziNull() {
                return this.IsNull(this.tableH_Table_Parvane8.MizanVariziColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMizanVariziNull() {
                this[this.tableH_Table_Parvane8.MizanVariziColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMohasebeABKHNull() {
                return this.IsNull(this.tableH_Table_Parvane8.MohasebeABKHColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMohasebeABKHNull() {
                this[this.tableH_Table_Parvane8.MohasebeABKHColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsNameFENull() {
                return this.IsNull(this.tableH_Table_Parvane8.NameFEColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetNameFENull() {
                this[this.tableH_Table_Parvane8.NameFEColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMobileNull() {
                return this.IsNull(this.tableH_Table_Parvane8.MobileColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMobileNull() {
                this[this.tableH_Table_Parvane8.MobileColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsArzyabiNSNANull() {
                return this.IsNull(this.tableH_Table_Parvane8.ArzyabiNSNAColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetArzyabiNSNANull() {
                this[this.tableH_Table_Parvane8.ArzyabiNSNAColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class H_Table_Parvane3Row : global::System.Data.DataRow {
            
            private H_Table_Parvane3DataTable tableH_Table_Parvane3;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal H_Table_Parvane3Row(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableH_Table_Parvane3 = ((H_Table_Parvane3DataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal Id {
                get {
                    return ((decimal)(this[this.tableH_Table_Parvane3.IdColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane3.IdColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_a {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.code_aColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane3.code_aColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_sh {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.code_shColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane3.code_shColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_b {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.code_bColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane3.code_bColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_da {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.code_daColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane3.code_daColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_dy {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.code_dyColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane3.code_dyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT31 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT31Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT31Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT32 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT32Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT32Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT33 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT33Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT33Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT34 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT34Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT34Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT35 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT35Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT35Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT36 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT36Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT36Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT37 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT37Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT37Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT38 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT38Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT38Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT39 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT39Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT39Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT310 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT310Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT310Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT311 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT311Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT311Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT312 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT312Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT312Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT313 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT313Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT313Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT314 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT314Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT314Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT315 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT315Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT315Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT316 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT316Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT316Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT317 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT317Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT317Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT318 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT318Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT318Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT319 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT319Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT319Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT320 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT320Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT320Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT321 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT321Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT321Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT322 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT322Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT322Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT323 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT323Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT323Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT324 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT324Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT324Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT325 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT325Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT325Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT326 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT326Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT326Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT327 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT327Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT327Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT328 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane3.ChT328Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.ChT328Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT1 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT1Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT1Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT3 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT3Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT4 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT4Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT4Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT5 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT5Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT5Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT6 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT6Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT6Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT7 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT7Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT7Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT8 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT8Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT8Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT9 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT9Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT9Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT10 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT10Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT10Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT11 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT11Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT11Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT12 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT12Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT12Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT13 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT13Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT13Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT14 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT14Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT14Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT15 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT15Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT15Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT16 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT16Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT16Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT17 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT17Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT17Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT18 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT18Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT18Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT19 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT19Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT19Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT20 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT20Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT20Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT21 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT21Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT21Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT22 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT22Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT22Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT23 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT23Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT23Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT24 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT24Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT24Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT25 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT25Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT25Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT26 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT26Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT26Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT27 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT27Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT27Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT28 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT28Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT28Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT29 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT29Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT29Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT30 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT30Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT30Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT31 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT31Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT31Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT32 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT32Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT32Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT33 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT33Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT33Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT34 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT34Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT34Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT35 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT35Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT35Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT36 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT36Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT36Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT37 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT37Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT37Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT38 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT38Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT38Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT39 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT39Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT39Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT40 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT40Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT40Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT41 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT41Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT41Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT42 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT42Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT42Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT43 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT43Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT43Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT44 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT44Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT44Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT45 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT45Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT45Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT46 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT46Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT46Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT47 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT47Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT47Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT48 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT48Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT48Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT49 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT49Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT49Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT50 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT50Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT50Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT51 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT51Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT51Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT52 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT52Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT52Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT53 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT53Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT53Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT54 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT54Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT54Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT55 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT55Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT55Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT56 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT56Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT56Column] = value;
                }
            }
        }
    }
}
