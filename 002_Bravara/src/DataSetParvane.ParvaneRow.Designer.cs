namespace Bravara {
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
		[global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class H_Table_ParvaneRow : global::System.Data.DataRow {

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string nazerr2 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.nazerr2Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'nazerr2\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.nazerr2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShPAshtegal {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShPAshtegalColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShPAshtegal\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShPAshtegalColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShEmza {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShEmzaColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShEmza\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShEmzaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Mohaseb1 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Mohaseb1Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Mohaseb1\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Mohaseb1Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Mohaseb2 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Mohaseb2Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Mohaseb2\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Mohaseb2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShParVaneA {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShParVaneAColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShParVaneA\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShParVaneAColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShEmzaA {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShEmzaAColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShEmzaA\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShEmzaAColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public long ZaminId {
                get {
                    try {
                        return ((long)(this[this.tableH_Table_Parvane.ZaminIdColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ZaminId\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ZaminIdColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShParVaneB {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShParVaneBColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShParVaneB\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShParVaneBColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShEmzaB {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShEmzaBColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShEmzaB\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShEmzaBColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string NoeSanad {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.NoeSanadColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'NoeSanad\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.NoeSanadColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShomareFani {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShomareFaniColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShomareFani\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShomareFaniColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string DateFani {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.DateFaniColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'DateFani\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.DateFaniColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string CodeRahgiri {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.CodeRahgiriColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'CodeRahgiri\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.CodeRahgiriColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string FileNmae2 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.FileNmae2Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'FileNmae2\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.FileNmae2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte[] FileImage2 {
                get {
                    try {
                        return ((byte[])(this[this.tableH_Table_Parvane.FileImage2Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'FileImage2\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.FileImage2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sh_ParvaneMemari {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Sh_ParvaneMemariColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sh_ParvaneMemari\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Sh_ParvaneMemariColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sh_EmzaMemari {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Sh_EmzaMemariColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sh_EmzaMemari\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Sh_EmzaMemariColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sh_ParvaneMekaniki {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Sh_ParvaneMekanikiColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sh_ParvaneMekaniki\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Sh_ParvaneMekanikiColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sh_EmzaMekaniki {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Sh_EmzaMekanikiColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sh_EmzaMekaniki\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Sh_EmzaMekanikiColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sh_ParvaneBarg {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Sh_ParvaneBargColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sh_ParvaneBarg\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Sh_ParvaneBargColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sh_EmzaBarg {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Sh_EmzaBargColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sh_EmzaBarg\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Sh_EmzaBargColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Name_Memari {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Name_MemariColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Name_Memari\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Name_MemariColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Name_Mekaniki {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Name_MekanikiColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Name_Mekaniki\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Name_MekanikiColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Name_Barg {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Name_BargColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Name_Barg\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Name_BargColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sh_Tamas1 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Sh_Tamas1Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sh_Tamas1\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Sh_Tamas1Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sh_Tamas2 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Sh_Tamas2Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sh_Tamas2\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Sh_Tamas2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Code_Nosazi {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Code_NosaziColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Code_Nosazi\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Code_NosaziColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sh_ParvandeN {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Sh_ParvandeNColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sh_ParvandeN\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Sh_ParvandeNColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Name_TSaze {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Name_TSazeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Name_TSaze\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Name_TSazeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sh_ParavneTsaze {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Sh_ParavneTsazeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sh_ParavneTsaze\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Sh_ParavneTsazeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sh_EmzaTsaze {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Sh_EmzaTsazeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sh_EmzaTsaze\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Sh_EmzaTsazeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Name_Nagshebardar {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Name_NagshebardarColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Name_Nagshebardar\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Name_NagshebardarColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sh_PNagshebardar {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Sh_PNagshebardarColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sh_PNagshebardar\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Sh_PNagshebardarColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sh_ENagshebardar {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Sh_ENagshebardarColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sh_ENagshebardar\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Sh_ENagshebardarColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Memar_Nazer {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Memar_NazerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Memar_Nazer\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Memar_NazerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShMemar_Nazer {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShMemar_NazerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShMemar_Nazer\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShMemar_NazerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string EmMemar_Nazer {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.EmMemar_NazerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'EmMemar_Nazer\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.EmMemar_NazerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Mekanik_Nazer {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Mekanik_NazerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Mekanik_Nazer\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Mekanik_NazerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShMekanik_Nazer {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShMekanik_NazerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShMekanik_Nazer\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShMekanik_NazerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string EmMekanik_Nazer {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.EmMekanik_NazerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'EmMekanik_Nazer\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.EmMekanik_NazerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Barg_Nazer {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Barg_NazerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Barg_Nazer\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Barg_NazerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShBarg_Nazer {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShBarg_NazerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShBarg_Nazer\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShBarg_NazerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string EmBarg_Nazer {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.EmBarg_NazerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'EmBarg_Nazer\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.EmBarg_NazerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Saze_Nazer {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Saze_NazerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Saze_Nazer\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Saze_NazerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShSaze_Nazer {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShSaze_NazerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShSaze_Nazer\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShSaze_NazerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string EmSaze_Nazer {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.EmSaze_NazerColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'EmSaze_Nazer\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.EmSaze_NazerColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Mojri {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.MojriColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Mojri\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.MojriColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShMojri {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShMojriColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShMojri\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShMojriColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string EmMojri {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.EmMojriColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'EmMojri\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.EmMojriColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string FName3 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.FName3Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'FName3\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.FName3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string LName3 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.LName3Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'LName3\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.LName3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Farzand3 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Farzand3Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Farzand3\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Farzand3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string nameVakil3 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.nameVakil3Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'nameVakil3\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.nameVakil3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShVekalat3 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShVekalat3Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShVekalat3\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShVekalat3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShShenasnameM3 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShShenasnameM3Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShShenasnameM3\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShShenasnameM3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string SadreAs3 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.SadreAs3Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'SadreAs3\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.SadreAs3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string ShMeli3 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.ShMeli3Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'ShMeli3\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.ShMeli3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sh_Tamas3 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.Sh_Tamas3Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sh_Tamas3\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.Sh_Tamas3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string noeMelkiyat3 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane.noeMelkiyat3Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'noeMelkiyat3\' in table \'H_Table_Parvane\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane.noeMelkiyat3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int IdAVarez {
                get {
                    return ((int)(this[this.tableH_Table_Parvane.IdAVarezColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane.IdAVarezColumn] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
