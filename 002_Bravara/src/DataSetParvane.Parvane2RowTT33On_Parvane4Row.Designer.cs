namespace Bravara {
    using System;

    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet{
    
        public partial class H_Table_Parvane2Row : global::System.Data.DataRow {
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT33 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT33Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT33\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT33Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT34 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT34Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT34\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT34Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT35 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT35Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT35\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT35Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT36 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT36Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT36\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT36Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT37 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT37Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT37\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT37Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT38 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT38Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT38\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT38Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT39 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT39Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT39\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT39Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT40 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT40Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT40\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT40Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT41 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT41Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT41\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT41Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT42 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT42Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT42\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT42Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT43 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT43Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT43\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT43Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT44 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT44Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT44\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT44Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT45 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT45Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT45\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT45Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT46 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT46Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT46\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT46Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT47 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT47Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT47\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT47Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT48 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT48Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT48\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT48Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT49 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT49Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT49\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT49Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT50 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT50Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT50\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT50Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT51 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT51Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT51\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT51Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT52 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT52Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT52\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT52Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT53 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT53Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT53\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT53Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT54 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT54Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT54\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT54Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TT55 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane2.TT55Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TT55\' in table \'H_Table_Parvane2\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane2.TT55Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsImNull() {
                return this.IsNull(this.tableH_Table_Parvane2.ImColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetImNull() {
                this[this.tableH_Table_Parvane2.ImColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsIm2Null() {
                return this.IsNull(this.tableH_Table_Parvane2.Im2Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetIm2Null() {
                this[this.tableH_Table_Parvane2.Im2Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT25Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT25Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT25Null() {
                this[this.tableH_Table_Parvane2.TT25Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT26Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT26Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT26Null() {
                this[this.tableH_Table_Parvane2.TT26Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT27Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT27Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT27Null() {
                this[this.tableH_Table_Parvane2.TT27Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT28Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT28Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT28Null() {
                this[this.tableH_Table_Parvane2.TT28Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT29Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT29Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT29Null() {
                this[this.tableH_Table_Parvane2.TT29Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT30Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT30Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT30Null() {
                this[this.tableH_Table_Parvane2.TT30Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT31Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT31Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT31Null() {
                this[this.tableH_Table_Parvane2.TT31Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT32Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT32Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT32Null() {
                this[this.tableH_Table_Parvane2.TT32Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSharh_BarNull() {
                return this.IsNull(this.tableH_Table_Parvane2.Sharh_BarColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSharh_BarNull() {
                this[this.tableH_Table_Parvane2.Sharh_BarColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSharh_KafNull() {
                return this.IsNull(this.tableH_Table_Parvane2.Sharh_KafColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSharh_KafNull() {
                this[this.tableH_Table_Parvane2.Sharh_KafColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT33Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT33Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT33Null() {
                this[this.tableH_Table_Parvane2.TT33Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT34Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT34Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT34Null() {
                this[this.tableH_Table_Parvane2.TT34Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT35Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT35Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT35Null() {
                this[this.tableH_Table_Parvane2.TT35Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT36Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT36Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT36Null() {
                this[this.tableH_Table_Parvane2.TT36Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT37Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT37Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT37Null() {
                this[this.tableH_Table_Parvane2.TT37Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT38Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT38Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT38Null() {
                this[this.tableH_Table_Parvane2.TT38Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT39Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT39Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT39Null() {
                this[this.tableH_Table_Parvane2.TT39Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT40Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT40Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT40Null() {
                this[this.tableH_Table_Parvane2.TT40Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT41Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT41Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT41Null() {
                this[this.tableH_Table_Parvane2.TT41Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT42Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT42Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT42Null() {
                this[this.tableH_Table_Parvane2.TT42Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT43Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT43Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT43Null() {
                this[this.tableH_Table_Parvane2.TT43Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT44Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT44Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT44Null() {
                this[this.tableH_Table_Parvane2.TT44Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT45Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT45Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT45Null() {
                this[this.tableH_Table_Parvane2.TT45Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT46Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT46Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT46Null() {
                this[this.tableH_Table_Parvane2.TT46Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT47Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT47Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT47Null() {
                this[this.tableH_Table_Parvane2.TT47Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT48Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT48Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT48Null() {
                this[this.tableH_Table_Parvane2.TT48Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT49Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT49Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT49Null() {
                this[this.tableH_Table_Parvane2.TT49Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT50Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT50Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT50Null() {
                this[this.tableH_Table_Parvane2.TT50Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT51Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT51Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT51Null() {
                this[this.tableH_Table_Parvane2.TT51Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT52Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT52Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT52Null() {
                this[this.tableH_Table_Parvane2.TT52Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT53Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT53Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT53Null() {
                this[this.tableH_Table_Parvane2.TT53Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT54Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT54Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT54Null() {
                this[this.tableH_Table_Parvane2.TT54Column] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTT55Null() {
                return this.IsNull(this.tableH_Table_Parvane2.TT55Column);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTT55Null() {
                this[this.tableH_Table_Parvane2.TT55Column] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class H_Table_Parvane4Row : global::System.Data.DataRow {
            
            private H_Table_Parvane4DataTable tableH_Table_Parvane4;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal H_Table_Parvane4Row(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableH_Table_Parvane4 = ((H_Table_Parvane4DataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal Id {
                get {
                    return ((decimal)(this[this.tableH_Table_Parvane4.IdColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane4.IdColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_a {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.code_aColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane4.code_aColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_sh {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.code_shColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane4.code_shColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_b {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.code_bColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane4.code_bColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_da {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.code_daColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane4.code_daColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_dy {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.code_dyColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane4.code_dyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT1 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT1Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT1Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT3 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT3Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT4 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT4Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT4Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT5 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT5Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT5Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT6 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT6Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT6Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT7 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT7Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT7Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT8 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT8Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT8Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT9 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT9Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT9Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT10 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT10Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT10Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT11 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT11Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT11Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT12 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT12Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT12Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT13 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT13Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT13Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT14 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT14Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT14Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT15 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT15Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT15Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT16 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT16Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT16Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT17 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT17Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT17Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT18 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT18Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT18Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT19 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT19Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT19Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT20 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT20Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT20Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT21 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT21Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT21Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTT22 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane4.TTTT22Column]));
                }
                set {
                    this[this.tableH_Table_Parvane4.TTTT22Column] = value;
                }
            }
        }
    }
}
