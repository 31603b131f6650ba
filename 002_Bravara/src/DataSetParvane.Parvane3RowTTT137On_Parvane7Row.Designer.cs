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
            public string TTT137 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT137Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT137\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT137Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT138 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT138Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT138\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT138Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT139 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT139Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT139\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT139Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT140 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT140Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT140\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT140Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT141 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT141Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT141\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT141Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT142 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT142Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT142\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT142Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT143 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT143Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT143\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT143Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT144 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT144Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT144\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT144Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT145 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT145Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT145\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT145Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT146 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT146Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT146\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT146Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT147 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT147Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT147\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT147Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT148 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT148Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT148\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT148Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT149 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT149Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT149\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT149Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT150 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT150Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT150\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT150Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT151 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT151Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT151\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT151Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string Sayeir {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.SayeirColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'Sayeir\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.SayeirColumn] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTT152 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane3.TTT152Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTT152\' in table \'H_Table_Parvane3\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane3.TTT152Column] = value;
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT94Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT94Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT94Null() {
                this[this.tableH_Table_Parvane3.TTT94Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT95Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT95Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT95Null() {
                this[this.tableH_Table_Parvane3.TTT95Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT96Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT96Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT96Null() {
                this[this.tableH_Table_Parvane3.TTT96Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT97Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT97Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT97Null() {
                this[this.tableH_Table_Parvane3.TTT97Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT98Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT98Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT98Null() {
                this[this.tableH_Table_Parvane3.TTT98Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT99Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT99Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT99Null() {
                this[this.tableH_Table_Parvane3.TTT99Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT100Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT100Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT100Null() {
                this[this.tableH_Table_Parvane3.TTT100Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT101Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT101Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT101Null() {
                this[this.tableH_Table_Parvane3.TTT101Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT102Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT102Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT102Null() {
                this[this.tableH_Table_Parvane3.TTT102Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT103Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT103Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT103Null() {
                this[this.tableH_Table_Parvane3.TTT103Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT104Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT104Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT104Null() {
                this[this.tableH_Table_Parvane3.TTT104Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT105Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT105Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT105Null() {
                this[this.tableH_Table_Parvane3.TTT105Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT106Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT106Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT106Null() {
                this[this.tableH_Table_Parvane3.TTT106Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT107Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT107Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT107Null() {
                this[this.tableH_Table_Parvane3.TTT107Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT108Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT108Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT108Null() {
                this[this.tableH_Table_Parvane3.TTT108Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT109Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT109Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT109Null() {
                this[this.tableH_Table_Parvane3.TTT109Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT110Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT110Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT110Null() {
                this[this.tableH_Table_Parvane3.TTT110Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT111Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT111Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT111Null() {
                this[this.tableH_Table_Parvane3.TTT111Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT112Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT112Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT112Null() {
                this[this.tableH_Table_Parvane3.TTT112Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT113Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT113Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT113Null() {
                this[this.tableH_Table_Parvane3.TTT113Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT114Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT114Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT114Null() {
                this[this.tableH_Table_Parvane3.TTT114Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT115Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT115Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT115Null() {
                this[this.tableH_Table_Parvane3.TTT115Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT116Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT116Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT116Null() {
                this[this.tableH_Table_Parvane3.TTT116Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT117Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT117Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT117Null() {
                this[this.tableH_Table_Parvane3.TTT117Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT118Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT118Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT118Null() {
                this[this.tableH_Table_Parvane3.TTT118Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT119Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT119Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT119Null() {
                this[this.tableH_Table_Parvane3.TTT119Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsMabalaghe_KharidNull() {
                return this.IsNull(this.tableH_Table_Parvane3.Mabalaghe_KharidColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetMabalaghe_KharidNull() {
                this[this.tableH_Table_Parvane3.Mabalaghe_KharidColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT120Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT120Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT120Null() {
                this[this.tableH_Table_Parvane3.TTT120Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT121Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT121Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT121Null() {
                this[this.tableH_Table_Parvane3.TTT121Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT122Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT122Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT122Null() {
                this[this.tableH_Table_Parvane3.TTT122Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT123Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT123Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT123Null() {
                this[this.tableH_Table_Parvane3.TTT123Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT124Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT124Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT124Null() {
                this[this.tableH_Table_Parvane3.TTT124Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT125Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT125Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT125Null() {
                this[this.tableH_Table_Parvane3.TTT125Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT126Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT126Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT126Null() {
                this[this.tableH_Table_Parvane3.TTT126Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT127Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT127Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT127Null() {
                this[this.tableH_Table_Parvane3.TTT127Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT128Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT128Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT128Null() {
                this[this.tableH_Table_Parvane3.TTT128Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT129Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT129Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT129Null() {
                this[this.tableH_Table_Parvane3.TTT129Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT130Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT130Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT130Null() {
                this[this.tableH_Table_Parvane3.TTT130Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT131Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT131Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT131Null() {
                this[this.tableH_Table_Parvane3.TTT131Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT132Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT132Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT132Null() {
                this[this.tableH_Table_Parvane3.TTT132Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT133Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT133Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT133Null() {
                this[this.tableH_Table_Parvane3.TTT133Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT134Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT134Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT134Null() {
                this[this.tableH_Table_Parvane3.TTT134Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT135Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT135Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT135Null() {
                this[this.tableH_Table_Parvane3.TTT135Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT136Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT136Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT136Null() {
                this[this.tableH_Table_Parvane3.TTT136Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT137Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT137Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT137Null() {
                this[this.tableH_Table_Parvane3.TTT137Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT138Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT138Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT138Null() {
                this[this.tableH_Table_Parvane3.TTT138Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT139Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT139Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT139Null() {
                this[this.tableH_Table_Parvane3.TTT139Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT140Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT140Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT140Null() {
                this[this.tableH_Table_Parvane3.TTT140Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT141Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT141Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT141Null() {
                this[this.tableH_Table_Parvane3.TTT141Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT142Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT142Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT142Null() {
                this[this.tableH_Table_Parvane3.TTT142Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT143Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT143Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT143Null() {
                this[this.tableH_Table_Parvane3.TTT143Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT144Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT144Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT144Null() {
                this[this.tableH_Table_Parvane3.TTT144Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT145Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT145Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT145Null() {
                this[this.tableH_Table_Parvane3.TTT145Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT146Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT146Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT146Null() {
                this[this.tableH_Table_Parvane3.TTT146Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT147Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT147Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT147Null() {
                this[this.tableH_Table_Parvane3.TTT147Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT148Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT148Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT148Null() {
                this[this.tableH_Table_Parvane3.TTT148Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT149Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT149Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT149Null() {
                this[this.tableH_Table_Parvane3.TTT149Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT150Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT150Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT150Null() {
                this[this.tableH_Table_Parvane3.TTT150Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT151Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT151Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT151Null() {
                this[this.tableH_Table_Parvane3.TTT151Column] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsSayeirNull() {
                return this.IsNull(this.tableH_Table_Parvane3.SayeirColumn);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetSayeirNull() {
                this[this.tableH_Table_Parvane3.SayeirColumn] = global::System.Convert.DBNull;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsTTT152Null() {
                return this.IsNull(this.tableH_Table_Parvane3.TTT152Column);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetTTT152Null() {
                this[this.tableH_Table_Parvane3.TTT152Column] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class H_Table_Parvane7Row : global::System.Data.DataRow {
            
            private H_Table_Parvane7DataTable tableH_Table_Parvane7;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal H_Table_Parvane7Row(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableH_Table_Parvane7 = ((H_Table_Parvane7DataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal Id {
                get {
                    return ((decimal)(this[this.tableH_Table_Parvane7.IdColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane7.IdColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_a {
                get {
                    return ((string)(this[this.tableH_Table_Parvane7.code_aColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane7.code_aColumn] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
