namespace Bravara {
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        public partial class H_Table_ParvaneRow : global::System.Data.DataRow {

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Ersal {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane.ErsalColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.ErsalColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int ErsalKonande {
                get {
                    return ((int)(this[this.tableH_Table_Parvane.ErsalKonandeColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.ErsalKonandeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ErsalTim {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.ErsalTimColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.ErsalTimColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Tayed {
                get {
                    return ((bool)(this[this.tableH_Table_Parvane.TayedColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.TayedColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int TayedKonande {
                get {
                    return ((int)(this[this.tableH_Table_Parvane.TayedKonandeColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.TayedKonandeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TayedTim {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.TayedTimColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.TayedTimColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string FamilMalek {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.FamilMalekColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.FamilMalekColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string FamilMalek2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.FamilMalek2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane.FamilMalek2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string nameMalek2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.nameMalek2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane.nameMalek2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Farzand2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.Farzand2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane.Farzand2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string nameVakil2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.nameVakil2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane.nameVakil2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShVekalat2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.ShVekalat2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane.ShVekalat2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShShenasnameM2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.ShShenasnameM2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane.ShShenasnameM2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string SadreAs2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.SadreAs2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane.SadreAs2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShMeli2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.ShMeli2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane.ShMeli2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string noeMelkiyat2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.noeMelkiyat2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane.noeMelkiyat2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string FileNmae {
                get {
                    return ((string)(this[this.tableH_Table_Parvane.FileNmaeColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.FileNmaeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte[] FileImage {
                get {
                    try {
                        return ((byte[])(this[this.tableH_Table_Parvane.FileImageColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'FileImage\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.FileImageColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsnoeparvaneNull() {
                return this.IsNull(this.tableH_Table_Parvane.noeparvaneColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetnoeparvaneNull() {
                this[this.tableH_Table_Parvane.noeparvaneColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShAvarezzirbenaNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShAvarezzirbenaColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShAvarezzirbenaNull() {
                this[this.tableH_Table_Parvane.ShAvarezzirbenaColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShParvaneNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShParvaneColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShParvaneNull() {
                this[this.tableH_Table_Parvane.ShParvaneColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShAvarezPazireNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShAvarezPazireColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShAvarezPazireNull() {
                this[this.tableH_Table_Parvane.ShAvarezPazireColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsDateSNull() {
                return this.IsNull(this.tableH_Table_Parvane.DateSColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetDateSNull() {
                this[this.tableH_Table_Parvane.DateSColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShBimeNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShBimeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShBimeNull() {
                this[this.tableH_Table_Parvane.ShBimeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCodeNull() {
                return this.IsNull(this.tableH_Table_Parvane.CodeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCodeNull() {
                this[this.tableH_Table_Parvane.CodeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsDatePayanNull() {
                return this.IsNull(this.tableH_Table_Parvane.DatePayanColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetDatePayanNull() {
                this[this.tableH_Table_Parvane.DatePayanColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSalTNull() {
                return this.IsNull(this.tableH_Table_Parvane.SalTColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSalTNull() {
                this[this.tableH_Table_Parvane.SalTColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShPelakNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShPelakColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShPelakNull() {
                this[this.tableH_Table_Parvane.ShPelakColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsbakhNull() {
                return this.IsNull(this.tableH_Table_Parvane.bakhColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetbakhNull() {
                this[this.tableH_Table_Parvane.bakhColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsGataeNull() {
                return this.IsNull(this.tableH_Table_Parvane.GataeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetGataeNull() {
                this[this.tableH_Table_Parvane.GataeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsHozeNull() {
                return this.IsNull(this.tableH_Table_Parvane.HozeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetHozeNull() {
                this[this.tableH_Table_Parvane.HozeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsnameMalekNull() {
                return this.IsNull(this.tableH_Table_Parvane.nameMalekColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetnameMalekNull() {
                this[this.tableH_Table_Parvane.nameMalekColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsFarzandNull() {
                return this.IsNull(this.tableH_Table_Parvane.FarzandColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetFarzandNull() {
                this[this.tableH_Table_Parvane.FarzandColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsnameVakilNull() {
                return this.IsNull(this.tableH_Table_Parvane.nameVakilColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetnameVakilNull() {
                this[this.tableH_Table_Parvane.nameVakilColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShVekalatNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShVekalatColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShVekalatNull() {
                this[this.tableH_Table_Parvane.ShVekalatColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShShenasnameMNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShShenasnameMColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShShenasnameMNull() {
                this[this.tableH_Table_Parvane.ShShenasnameMColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSadreAsNull() {
                return this.IsNull(this.tableH_Table_Parvane.SadreAsColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSadreAsNull() {
                this[this.tableH_Table_Parvane.SadreAsColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShMeliNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShMeliColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShMeliNull() {
                this[this.tableH_Table_Parvane.ShMeliColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsnoeMelkiyatNull() {
                return this.IsNull(this.tableH_Table_Parvane.noeMelkiyatColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetnoeMelkiyatNull() {
                this[this.tableH_Table_Parvane.noeMelkiyatColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsbakshMelkNull() {
                return this.IsNull(this.tableH_Table_Parvane.bakshMelkColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetbakshMelkNull() {
                this[this.tableH_Table_Parvane.bakshMelkColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsRostaNull() {
                return this.IsNull(this.tableH_Table_Parvane.RostaColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetRostaNull() {
                this[this.tableH_Table_Parvane.RostaColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKHyabanNull() {
                return this.IsNull(this.tableH_Table_Parvane.KHyabanColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKHyabanNull() {
                this[this.tableH_Table_Parvane.KHyabanColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsKocheNull() {
                return this.IsNull(this.tableH_Table_Parvane.KocheColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetKocheNull() {
                this[this.tableH_Table_Parvane.KocheColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsPelakNull() {
                return this.IsNull(this.tableH_Table_Parvane.PelakColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetPelakNull() {
                this[this.tableH_Table_Parvane.PelakColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCodePostiNull() {
                return this.IsNull(this.tableH_Table_Parvane.CodePostiColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCodePostiNull() {
                this[this.tableH_Table_Parvane.CodePostiColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Isnazer1Null() {
                return this.IsNull(this.tableH_Table_Parvane.nazer1Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setnazer1Null() {
                this[this.tableH_Table_Parvane.nazer1Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Isnazerr2Null() {
                return this.IsNull(this.tableH_Table_Parvane.nazerr2Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setnazerr2Null() {
                this[this.tableH_Table_Parvane.nazerr2Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShPAshtegalNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShPAshtegalColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShPAshtegalNull() {
                this[this.tableH_Table_Parvane.ShPAshtegalColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShEmzaNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShEmzaColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShEmzaNull() {
                this[this.tableH_Table_Parvane.ShEmzaColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMohaseb1Null() {
                return this.IsNull(this.tableH_Table_Parvane.Mohaseb1Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMohaseb1Null() {
                this[this.tableH_Table_Parvane.Mohaseb1Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMohaseb2Null() {
                return this.IsNull(this.tableH_Table_Parvane.Mohaseb2Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMohaseb2Null() {
                this[this.tableH_Table_Parvane.Mohaseb2Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShParVaneANull() {
                return this.IsNull(this.tableH_Table_Parvane.ShParVaneAColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShParVaneANull() {
                this[this.tableH_Table_Parvane.ShParVaneAColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShEmzaANull() {
                return this.IsNull(this.tableH_Table_Parvane.ShEmzaAColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShEmzaANull() {
                this[this.tableH_Table_Parvane.ShEmzaAColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsZaminIdNull() {
                return this.IsNull(this.tableH_Table_Parvane.ZaminIdColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetZaminIdNull() {
                this[this.tableH_Table_Parvane.ZaminIdColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShParVaneBNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShParVaneBColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShParVaneBNull() {
                this[this.tableH_Table_Parvane.ShParVaneBColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShEmzaBNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShEmzaBColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShEmzaBNull() {
                this[this.tableH_Table_Parvane.ShEmzaBColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsNoeSanadNull() {
                return this.IsNull(this.tableH_Table_Parvane.NoeSanadColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetNoeSanadNull() {
                this[this.tableH_Table_Parvane.NoeSanadColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShomareFaniNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShomareFaniColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShomareFaniNull() {
                this[this.tableH_Table_Parvane.ShomareFaniColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsDateFaniNull() {
                return this.IsNull(this.tableH_Table_Parvane.DateFaniColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetDateFaniNull() {
                this[this.tableH_Table_Parvane.DateFaniColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCodeRahgiriNull() {
                return this.IsNull(this.tableH_Table_Parvane.CodeRahgiriColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCodeRahgiriNull() {
                this[this.tableH_Table_Parvane.CodeRahgiriColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsFileNmae2Null() {
                return this.IsNull(this.tableH_Table_Parvane.FileNmae2Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetFileNmae2Null() {
                this[this.tableH_Table_Parvane.FileNmae2Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsFileImage2Null() {
                return this.IsNull(this.tableH_Table_Parvane.FileImage2Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetFileImage2Null() {
                this[this.tableH_Table_Parvane.FileImage2Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSh_ParvaneMemariNull() {
                return this.IsNull(this.tableH_Table_Parvane.Sh_ParvaneMemariColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSh_ParvaneMemariNull() {
                this[this.tableH_Table_Parvane.Sh_ParvaneMemariColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSh_EmzaMemariNull() {
                return this.IsNull(this.tableH_Table_Parvane.Sh_EmzaMemariColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSh_EmzaMemariNull() {
                this[this.tableH_Table_Parvane.Sh_EmzaMemariColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSh_ParvaneMekanikiNull() {
                return this.IsNull(this.tableH_Table_Parvane.Sh_ParvaneMekanikiColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSh_ParvaneMekanikiNull() {
                this[this.tableH_Table_Parvane.Sh_ParvaneMekanikiColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSh_EmzaMekanikiNull() {
                return this.IsNull(this.tableH_Table_Parvane.Sh_EmzaMekanikiColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSh_EmzaMekanikiNull() {
                this[this.tableH_Table_Parvane.Sh_EmzaMekanikiColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSh_ParvaneBargNull() {
                return this.IsNull(this.tableH_Table_Parvane.Sh_ParvaneBargColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSh_ParvaneBargNull() {
                this[this.tableH_Table_Parvane.Sh_ParvaneBargColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSh_EmzaBargNull() {
                return this.IsNull(this.tableH_Table_Parvane.Sh_EmzaBargColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSh_EmzaBargNull() {
                this[this.tableH_Table_Parvane.Sh_EmzaBargColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsName_MemariNull() {
                return this.IsNull(this.tableH_Table_Parvane.Name_MemariColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetName_MemariNull() {
                this[this.tableH_Table_Parvane.Name_MemariColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsName_MekanikiNull() {
                return this.IsNull(this.tableH_Table_Parvane.Name_MekanikiColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetName_MekanikiNull() {
                this[this.tableH_Table_Parvane.Name_MekanikiColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsName_BargNull() {
                return this.IsNull(this.tableH_Table_Parvane.Name_BargColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetName_BargNull() {
                this[this.tableH_Table_Parvane.Name_BargColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSh_Tamas1Null() {
                return this.IsNull(this.tableH_Table_Parvane.Sh_Tamas1Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSh_Tamas1Null() {
                this[this.tableH_Table_Parvane.Sh_Tamas1Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSh_Tamas2Null() {
                return this.IsNull(this.tableH_Table_Parvane.Sh_Tamas2Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSh_Tamas2Null() {
                this[this.tableH_Table_Parvane.Sh_Tamas2Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsCode_NosaziNull() {
                return this.IsNull(this.tableH_Table_Parvane.Code_NosaziColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetCode_NosaziNull() {
                this[this.tableH_Table_Parvane.Code_NosaziColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSh_ParvandeNNull() {
                return this.IsNull(this.tableH_Table_Parvane.Sh_ParvandeNColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSh_ParvandeNNull() {
                this[this.tableH_Table_Parvane.Sh_ParvandeNColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsName_TSazeNull() {
                return this.IsNull(this.tableH_Table_Parvane.Name_TSazeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetName_TSazeNull() {
                this[this.tableH_Table_Parvane.Name_TSazeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSh_ParavneTsazeNull() {
                return this.IsNull(this.tableH_Table_Parvane.Sh_ParavneTsazeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSh_ParavneTsazeNull() {
                this[this.tableH_Table_Parvane.Sh_ParavneTsazeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSh_EmzaTsazeNull() {
                return this.IsNull(this.tableH_Table_Parvane.Sh_EmzaTsazeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSh_EmzaTsazeNull() {
                this[this.tableH_Table_Parvane.Sh_EmzaTsazeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsName_NagshebardarNull() {
                return this.IsNull(this.tableH_Table_Parvane.Name_NagshebardarColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetName_NagshebardarNull() {
                this[this.tableH_Table_Parvane.Name_NagshebardarColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSh_PNagshebardarNull() {
                return this.IsNull(this.tableH_Table_Parvane.Sh_PNagshebardarColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSh_PNagshebardarNull() {
                this[this.tableH_Table_Parvane.Sh_PNagshebardarColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSh_ENagshebardarNull() {
                return this.IsNull(this.tableH_Table_Parvane.Sh_ENagshebardarColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSh_ENagshebardarNull() {
                this[this.tableH_Table_Parvane.Sh_ENagshebardarColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMemar_NazerNull() {
                return this.IsNull(this.tableH_Table_Parvane.Memar_NazerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMemar_NazerNull() {
                this[this.tableH_Table_Parvane.Memar_NazerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShMemar_NazerNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShMemar_NazerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShMemar_NazerNull() {
                this[this.tableH_Table_Parvane.ShMemar_NazerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsEmMemar_NazerNull() {
                return this.IsNull(this.tableH_Table_Parvane.EmMemar_NazerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetEmMemar_NazerNull() {
                this[this.tableH_Table_Parvane.EmMemar_NazerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMekanik_NazerNull() {
                return this.IsNull(this.tableH_Table_Parvane.Mekanik_NazerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMekanik_NazerNull() {
                this[this.tableH_Table_Parvane.Mekanik_NazerColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsShMekanik_NazerNull() {
                return this.IsNull(this.tableH_Table_Parvane.ShMekanik_NazerColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetShMekanik_NazerNull() {
                this[this.tableH_Table_Parvane.ShMekanik_NazerColumn] = global::System.Convert.DBNull;
            }
        }
    }
}

#pragma warning restore 1591
