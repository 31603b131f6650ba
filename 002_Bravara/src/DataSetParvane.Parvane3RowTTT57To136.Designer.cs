namespace Bravara {
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        public partial class H_Table_Parvane3Row : global::System.Data.DataRow {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT57 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT57Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT57Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT58 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT58Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT58Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT59 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT59Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT59Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT60 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT60Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT60Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT61 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT61Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT61Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT62 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT62Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT62Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT63 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT63Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT63Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT64 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT64Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT64Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT65 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT65Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT65Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT66 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT66Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT66Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT67 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT67Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT67Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT68 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT68Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT68Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT69 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT69Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT69Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT70 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT70Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT70Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT71 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT71Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT71Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT72 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT72Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT72Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT73 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT73Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT73Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT74 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT74Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT74Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT75 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT75Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT75Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT76 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT76Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT76Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT77 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT77Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT77Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT78 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT78Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT78Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT79 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT79Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT79Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT80 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT80Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT80Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT81 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT81Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT81Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT82 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT82Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT82Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT83 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT83Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT83Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT84 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT84Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT84Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT85 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT85Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT85Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT86 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT86Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT86Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT87 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT87Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT87Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT88 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT88Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT88Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT89 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT89Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT89Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT90 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT90Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT90Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT91 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT91Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT91Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT92 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT92Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT92Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT93 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane3.TTT93Column]));
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT93Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT94 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT94Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT94\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT94Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT95 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT95Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT95\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT95Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT96 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT96Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT96\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT96Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT97 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT97Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT97\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT97Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT98 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT98Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT98\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT98Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT99 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT99Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT99\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT99Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT100 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT100Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT100\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT100Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT101 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT101Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT101\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT101Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT102 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT102Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT102\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT102Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT103 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT103Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT103\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT103Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT104 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT104Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT104\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT104Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT105 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT105Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT105\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT105Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT106 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT106Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT106\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT106Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT107 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT107Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT107\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT107Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT108 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT108Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT108\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT108Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT109 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT109Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT109\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT109Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT110 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT110Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT110\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT110Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT111 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT111Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT111\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT111Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT112 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT112Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT112\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT112Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT113 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT113Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT113\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT113Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT114 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT114Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT114\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT114Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT115 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT115Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT115\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT115Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT116 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT116Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT116\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT116Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT117 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT117Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT117\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT117Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT118 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT118Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT118\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT118Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT119 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT119Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT119\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT119Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Mabalaghe_Kharid {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.Mabalaghe_KharidColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Mabalaghe_Kharid\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.Mabalaghe_KharidColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT120 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT120Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT120\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT120Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT121 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT121Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT121\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT121Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT122 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT122Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT122\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT122Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT123 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT123Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT123\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT123Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT124 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT124Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT124\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT124Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT125 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT125Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT125\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT125Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT126 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT126Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT126\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT126Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT127 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT127Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT127\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT127Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT128 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT128Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT128\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT128Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT129 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT129Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT129\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT129Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT130 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT130Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT130\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT130Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT131 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT131Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT131\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT131Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT132 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT132Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT132\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT132Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT133 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT133Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT133\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT133Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT134 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT134Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT134\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT134Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT135 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT135Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT135\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT135Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT136 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT136Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT136\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT136Column] = value;
                }
            }
        }
        }
}

#pragma warning restore 1591
