namespace Bravara {
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public partial class amzakonadeganTraraheSazeRow : global::System.Data.DataRow {
            

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string amzakonade {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganTraraheSaze.amzakonadeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'amzakonade\' in table \'amzakonadeganTraraheSaze\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganTraraheSaze.amzakonadeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string semat {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganTraraheSaze.sematColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'semat\' in table \'amzakonadeganTraraheSaze\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganTraraheSaze.sematColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string name {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganTraraheSaze.nameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'name\' in table \'amzakonadeganTraraheSaze\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganTraraheSaze.nameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string date_as {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganTraraheSaze.date_asColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'date_as\' in table \'amzakonadeganTraraheSaze\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganTraraheSaze.date_asColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string date_ta {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganTraraheSaze.date_taColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'date_ta\' in table \'amzakonadeganTraraheSaze\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganTraraheSaze.date_taColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_a {
                get {
                    return ((string)(this[this.tableamzakonadeganTraraheSaze.code_aColumn]));
                }
                set {
                    this[this.tableamzakonadeganTraraheSaze.code_aColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_sh {
                get {
                    return ((string)(this[this.tableamzakonadeganTraraheSaze.code_shColumn]));
                }
                set {
                    this[this.tableamzakonadeganTraraheSaze.code_shColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_b {
                get {
                    return ((string)(this[this.tableamzakonadeganTraraheSaze.code_bColumn]));
                }
                set {
                    this[this.tableamzakonadeganTraraheSaze.code_bColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_da {
                get {
                    return ((string)(this[this.tableamzakonadeganTraraheSaze.code_daColumn]));
                }
                set {
                    this[this.tableamzakonadeganTraraheSaze.code_daColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_dy {
                get {
                    return ((string)(this[this.tableamzakonadeganTraraheSaze.code_dyColumn]));
                }
                set {
                    this[this.tableamzakonadeganTraraheSaze.code_dyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool AsKarbar {
                get {
                    return ((bool)(this[this.tableamzakonadeganTraraheSaze.AsKarbarColumn]));
                }
                set {
                    this[this.tableamzakonadeganTraraheSaze.AsKarbarColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string AsEmza {
                get {
                    return ((string)(this[this.tableamzakonadeganTraraheSaze.AsEmzaColumn]));
                }
                set {
                    this[this.tableamzakonadeganTraraheSaze.AsEmzaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte[] amza {
                get {
                    try {
                        return ((byte[])(this[this.tableamzakonadeganTraraheSaze.amzaColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'amza\' in table \'amzakonadeganTraraheSaze\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganTraraheSaze.amzaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsamzakonadeNull() {
                return this.IsNull(this.tableamzakonadeganTraraheSaze.amzakonadeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetamzakonadeNull() {
                this[this.tableamzakonadeganTraraheSaze.amzakonadeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IssematNull() {
                return this.IsNull(this.tableamzakonadeganTraraheSaze.sematColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetsematNull() {
                this[this.tableamzakonadeganTraraheSaze.sematColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsnameNull() {
                return this.IsNull(this.tableamzakonadeganTraraheSaze.nameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetnameNull() {
                this[this.tableamzakonadeganTraraheSaze.nameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Isdate_asNull() {
                return this.IsNull(this.tableamzakonadeganTraraheSaze.date_asColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setdate_asNull() {
                this[this.tableamzakonadeganTraraheSaze.date_asColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Isdate_taNull() {
                return this.IsNull(this.tableamzakonadeganTraraheSaze.date_taColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setdate_taNull() {
                this[this.tableamzakonadeganTraraheSaze.date_taColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsamzaNull() {
                return this.IsNull(this.tableamzakonadeganTraraheSaze.amzaColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetamzaNull() {
                this[this.tableamzakonadeganTraraheSaze.amzaColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class amzakonadeganNazer1Row : global::System.Data.DataRow {
            
            private amzakonadeganNazer1DataTable tableamzakonadeganNazer1;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal amzakonadeganNazer1Row(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableamzakonadeganNazer1 = ((amzakonadeganNazer1DataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int code {
                get {
                    return ((int)(this[this.tableamzakonadeganNazer1.codeColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer1.codeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string amzakonade {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganNazer1.amzakonadeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'amzakonade\' in table \'amzakonadeganNazer1\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganNazer1.amzakonadeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string semat {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganNazer1.sematColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'semat\' in table \'amzakonadeganNazer1\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganNazer1.sematColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string name {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganNazer1.nameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'name\' in table \'amzakonadeganNazer1\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganNazer1.nameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string date_as {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganNazer1.date_asColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'date_as\' in table \'amzakonadeganNazer1\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganNazer1.date_asColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string date_ta {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganNazer1.date_taColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'date_ta\' in table \'amzakonadeganNazer1\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganNazer1.date_taColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_a {
                get {
                    return ((string)(this[this.tableamzakonadeganNazer1.code_aColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer1.code_aColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_sh {
                get {
                    return ((string)(this[this.tableamzakonadeganNazer1.code_shColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer1.code_shColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_b {
                get {
                    return ((string)(this[this.tableamzakonadeganNazer1.code_bColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer1.code_bColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_da {
                get {
                    return ((string)(this[this.tableamzakonadeganNazer1.code_daColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer1.code_daColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_dy {
                get {
                    return ((string)(this[this.tableamzakonadeganNazer1.code_dyColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer1.code_dyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool AsKarbar {
                get {
                    return ((bool)(this[this.tableamzakonadeganNazer1.AsKarbarColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer1.AsKarbarColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string AsEmza {
                get {
                    return ((string)(this[this.tableamzakonadeganNazer1.AsEmzaColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer1.AsEmzaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte[] amza {
                get {
                    try {
                        return ((byte[])(this[this.tableamzakonadeganNazer1.amzaColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'amza\' in table \'amzakonadeganNazer1\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganNazer1.amzaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsamzakonadeNull() {
                return this.IsNull(this.tableamzakonadeganNazer1.amzakonadeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetamzakonadeNull() {
                this[this.tableamzakonadeganNazer1.amzakonadeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IssematNull() {
                return this.IsNull(this.tableamzakonadeganNazer1.sematColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetsematNull() {
                this[this.tableamzakonadeganNazer1.sematColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsnameNull() {
                return this.IsNull(this.tableamzakonadeganNazer1.nameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetnameNull() {
                this[this.tableamzakonadeganNazer1.nameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Isdate_asNull() {
                return this.IsNull(this.tableamzakonadeganNazer1.date_asColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setdate_asNull() {
                this[this.tableamzakonadeganNazer1.date_asColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Isdate_taNull() {
                return this.IsNull(this.tableamzakonadeganNazer1.date_taColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setdate_taNull() {
                this[this.tableamzakonadeganNazer1.date_taColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsamzaNull() {
                return this.IsNull(this.tableamzakonadeganNazer1.amzaColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetamzaNull() {
                this[this.tableamzakonadeganNazer1.amzaColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public partial class H_Table_ParvaneRow : global::System.Data.DataRow {
            
            private H_Table_ParvaneDataTable tableH_Table_Parvane;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal H_Table_ParvaneRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableH_Table_Parvane = ((H_Table_ParvaneDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal Id {
                get {
                    return ((decimal)(this[this.tableH_Table_Parvane.IdColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.IdColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_a {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.code_aColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.code_aColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_sh {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.code_shColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.code_shColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_b {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.code_bColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.code_bColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_da {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.code_daColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.code_daColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_dy {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.code_dyColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.code_dyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string noeparvane {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.noeparvaneColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'noeparvane\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.noeparvaneColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShAvarezzirbena {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShAvarezzirbenaColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShAvarezzirbena\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShAvarezzirbenaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShParvane {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShParvaneColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShParvane\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShParvaneColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShAvarezPazire {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShAvarezPazireColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShAvarezPazire\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShAvarezPazireColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string DateS {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.DateSColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'DateS\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.DateSColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShBime {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShBimeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShBime\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShBimeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Code {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.CodeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Code\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.CodeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string DatePayan {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.DatePayanColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'DatePayan\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.DatePayanColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string SalT {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.SalTColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'SalT\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.SalTColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShPelak {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShPelakColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShPelak\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShPelakColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string bakh {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.bakhColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'bakh\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.bakhColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Gatae {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.GataeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Gatae\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.GataeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Hoze {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.HozeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Hoze\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.HozeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string nameMalek {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.nameMalekColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'nameMalek\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.nameMalekColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Farzand {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.FarzandColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Farzand\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.FarzandColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string nameVakil {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.nameVakilColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'nameVakil\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.nameVakilColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShVekalat {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShVekalatColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShVekalat\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShVekalatColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShShenasnameM {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShShenasnameMColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShShenasnameM\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShShenasnameMColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string SadreAs {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.SadreAsColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'SadreAs\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.SadreAsColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShMeli {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShMeliColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShMeli\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShMeliColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string noeMelkiyat {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.noeMelkiyatColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'noeMelkiyat\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.noeMelkiyatColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string bakshMelk {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.bakshMelkColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'bakshMelk\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.bakshMelkColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Rosta {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.RostaColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Rosta\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.RostaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string KHyaban {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.KHyabanColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'KHyaban\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.KHyabanColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Koche {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.KocheColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Koche\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.KocheColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Pelak {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.PelakColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Pelak\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.PelakColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string CodePosti {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.CodePostiColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'CodePosti\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.CodePostiColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string nazer1 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.nazer1Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'nazer1\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.nazer1Column] = value;
                }
            }
        }
    }
}
