#pragma warning disable 1591

namespace Bravara {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        
        public partial class H_Table_ParvaneRow : global::System.Data.DataRow {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsEmMekanik_NazerNull() {
                return this.IsNull(this.tableH_Table_Parvane.EmMekanik_NazerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetEmMekanik_NazerNull() {
                this[this.tableH_Table_Parvane.EmMekanik_NazerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsBarg_NazerNull() {
                return this.IsNull(this.tableH_Table_Parvane.Barg_NazerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetBarg_NazerNull() {
                this[this.tableH_Table_Parvane.Barg_NazerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShBarg_NazerNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShBarg_NazerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShBarg_NazerNull() {
                this[this.tableH_Table_Parvane.ShBarg_NazerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsEmBarg_NazerNull() {
                return this.IsNull(this.tableH_Table_Parvane.EmBarg_NazerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetEmBarg_NazerNull() {
                this[this.tableH_Table_Parvane.EmBarg_NazerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSaze_NazerNull() {
                return this.IsNull(this.tableH_Table_Parvane.Saze_NazerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSaze_NazerNull() {
                this[this.tableH_Table_Parvane.Saze_NazerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShSaze_NazerNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShSaze_NazerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShSaze_NazerNull() {
                this[this.tableH_Table_Parvane.ShSaze_NazerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsEmSaze_NazerNull() {
                return this.IsNull(this.tableH_Table_Parvane.EmSaze_NazerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetEmSaze_NazerNull() {
                this[this.tableH_Table_Parvane.EmSaze_NazerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMojriNull() {
                return this.IsNull(this.tableH_Table_Parvane.MojriColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMojriNull() {
                this[this.tableH_Table_Parvane.MojriColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShMojriNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShMojriColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShMojriNull() {
                this[this.tableH_Table_Parvane.ShMojriColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsEmMojriNull() {
                return this.IsNull(this.tableH_Table_Parvane.EmMojriColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetEmMojriNull() {
                this[this.tableH_Table_Parvane.EmMojriColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsFName3Null() {
                return this.IsNull(this.tableH_Table_Parvane.FName3Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetFName3Null() {
                this[this.tableH_Table_Parvane.FName3Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsLName3Null() {
                return this.IsNull(this.tableH_Table_Parvane.LName3Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetLName3Null() {
                this[this.tableH_Table_Parvane.LName3Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsFarzand3Null() {
                return this.IsNull(this.tableH_Table_Parvane.Farzand3Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetFarzand3Null() {
                this[this.tableH_Table_Parvane.Farzand3Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsnameVakil3Null() {
                return this.IsNull(this.tableH_Table_Parvane.nameVakil3Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetnameVakil3Null() {
                this[this.tableH_Table_Parvane.nameVakil3Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShVekalat3Null() {
                return this.IsNull(this.tableH_Table_Parvane.ShVekalat3Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShVekalat3Null() {
                this[this.tableH_Table_Parvane.ShVekalat3Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShShenasnameM3Null() {
                return this.IsNull(this.tableH_Table_Parvane.ShShenasnameM3Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShShenasnameM3Null() {
                this[this.tableH_Table_Parvane.ShShenasnameM3Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSadreAs3Null() {
                return this.IsNull(this.tableH_Table_Parvane.SadreAs3Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSadreAs3Null() {
                this[this.tableH_Table_Parvane.SadreAs3Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShMeli3Null() {
                return this.IsNull(this.tableH_Table_Parvane.ShMeli3Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShMeli3Null() {
                this[this.tableH_Table_Parvane.ShMeli3Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSh_Tamas3Null() {
                return this.IsNull(this.tableH_Table_Parvane.Sh_Tamas3Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSh_Tamas3Null() {
                this[this.tableH_Table_Parvane.Sh_Tamas3Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsnoeMelkiyat3Null() {
                return this.IsNull(this.tableH_Table_Parvane.noeMelkiyat3Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetnoeMelkiyat3Null() {
                this[this.tableH_Table_Parvane.noeMelkiyat3Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsFileImageNull() {
                return this.IsNull(this.tableH_Table_Parvane.FileImageColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetFileImageNull() {
                this[this.tableH_Table_Parvane.FileImageColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class amzakonadeganMaliRow : global::System.Data.DataRow {
            private amzakonadeganMaliDataTable tableamzakonadeganMali;
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal amzakonadeganMaliRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableamzakonadeganMali = ((amzakonadeganMaliDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int code {
                get {
                    return ((int)(this[this.tableamzakonadeganMali.codeColumn]));
                }
                set {
                    this[this.tableamzakonadeganMali.codeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string amzakonade {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganMali.amzakonadeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'amzakonade\' in table \'amzakonadeganMali\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganMali.amzakonadeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string semat {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganMali.sematColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'semat\' in table \'amzakonadeganMali\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganMali.sematColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string name {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganMali.nameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'name\' in table \'amzakonadeganMali\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganMali.nameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string date_as {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganMali.date_asColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'date_as\' in table \'amzakonadeganMali\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganMali.date_asColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string date_ta {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganMali.date_taColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'date_ta\' in table \'amzakonadeganMali\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganMali.date_taColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_a {
                get {
                    return ((string)(this[this.tableamzakonadeganMali.code_aColumn]));
                }
                set {
                    this[this.tableamzakonadeganMali.code_aColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_sh {
                get {
                    return ((string)(this[this.tableamzakonadeganMali.code_shColumn]));
                }
                set {
                    this[this.tableamzakonadeganMali.code_shColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_b {
                get {
                    return ((string)(this[this.tableamzakonadeganMali.code_bColumn]));
                }
                set {
                    this[this.tableamzakonadeganMali.code_bColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_da {
                get {
                    return ((string)(this[this.tableamzakonadeganMali.code_daColumn]));
                }
                set {
                    this[this.tableamzakonadeganMali.code_daColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_dy {
                get {
                    return ((string)(this[this.tableamzakonadeganMali.code_dyColumn]));
                }
                set {
                    this[this.tableamzakonadeganMali.code_dyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool AsKarbar {
                get {
                    return ((bool)(this[this.tableamzakonadeganMali.AsKarbarColumn]));
                }
                set {
                    this[this.tableamzakonadeganMali.AsKarbarColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string AsEmza {
                get {
                    return ((string)(this[this.tableamzakonadeganMali.AsEmzaColumn]));
                }
                set {
                    this[this.tableamzakonadeganMali.AsEmzaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte[] amza {
                get {
                    try {
                        return ((byte[])(this[this.tableamzakonadeganMali.amzaColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'amza\' in table \'amzakonadeganMali\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganMali.amzaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsamzakonadeNull() {
                return this.IsNull(this.tableamzakonadeganMali.amzakonadeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetamzakonadeNull() {
                this[this.tableamzakonadeganMali.amzakonadeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IssematNull() {
                return this.IsNull(this.tableamzakonadeganMali.sematColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetsematNull() {
                this[this.tableamzakonadeganMali.sematColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsnameNull() {
                return this.IsNull(this.tableamzakonadeganMali.nameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetnameNull() {
                this[this.tableamzakonadeganMali.nameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Isdate_asNull() {
                return this.IsNull(this.tableamzakonadeganMali.date_asColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setdate_asNull() {
                this[this.tableamzakonadeganMali.date_asColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Isdate_taNull() {
                return this.IsNull(this.tableamzakonadeganMali.date_taColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setdate_taNull() {
                this[this.tableamzakonadeganMali.date_taColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsamzaNull() {
                return this.IsNull(this.tableamzakonadeganMali.amzaColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetamzaNull() {
                this[this.tableamzakonadeganMali.amzaColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class H_Table_Parvane2Row : global::System.Data.DataRow {
            private H_Table_Parvane2DataTable tableH_Table_Parvane2;
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal H_Table_Parvane2Row(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableH_Table_Parvane2 = ((H_Table_Parvane2DataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal Id {
                get {
                    return ((decimal)(this[this.tableH_Table_Parvane2.IdColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane2.IdColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_a {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.code_aColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane2.code_aColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_sh {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.code_shColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane2.code_shColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_b {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.code_bColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane2.code_bColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_da {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.code_daColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane2.code_daColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_dy {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.code_dyColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane2.code_dyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT21 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane2.ChT21Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.ChT21Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT22 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane2.ChT22Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.ChT22Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT23 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane2.ChT23Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.ChT23Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT24 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane2.ChT24Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.ChT24Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool ChT25 {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane2.ChT25Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.ChT25Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT1 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT1Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT1Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT3 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT3Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT4 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT4Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT4Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT5 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT5Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT5Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT6 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT6Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT6Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT7 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT7Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT7Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT8 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT8Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT8Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT9 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT9Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT9Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT10 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT10Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT10Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT11 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT11Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT11Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT12 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT12Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT12Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT13 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT13Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT13Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT14 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT14Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT14Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT15 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT15Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT15Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT16 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT16Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT16Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT17 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT17Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT17Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT18 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT18Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT18Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT19 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT19Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT19Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT20 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT20Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT20Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT21 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT21Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT21Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT22 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT22Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT22Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT23 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT23Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT23Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT24 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane2.TT24Column]));
                }
                set {
                    this[this.tableH_Table_Parvane2.TT24Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte[] Im {
                get {
                    try {
                        return ((byte[])(this[this.tableH_Table_Parvane2.ImColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Im\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.ImColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte[] Im2 {
                get {
                    try {
                        return ((byte[])(this[this.tableH_Table_Parvane2.Im2Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Im2\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.Im2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT25 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT25Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT25\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT25Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT26 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT26Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT26\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT26Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT27 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT27Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT27\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT27Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT28 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT28Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT28\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT28Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT29 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT29Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT29\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT29Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT30 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT30Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT30\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT30Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT31 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT31Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT31\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT31Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT32 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT32Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT32\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT32Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sharh_Bar {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.Sharh_BarColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sharh_Bar\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.Sharh_BarColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sharh_Kaf {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.Sharh_KafColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sharh_Kaf\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.Sharh_KafColumn] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
