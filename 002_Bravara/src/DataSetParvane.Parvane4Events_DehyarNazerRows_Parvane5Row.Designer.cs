namespace Bravara {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        
        public partial class H_Table_Parvane4DataTable : global::System.Data.TypedTableBase<H_Table_Parvane4Row> {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane4Row NewH_Table_Parvane4Row() {
                return ((H_Table_Parvane4Row)(this.NewRow()));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new H_Table_Parvane4Row(builder);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(H_Table_Parvane4Row);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if ((this.H_Table_Parvane4RowChanged != null)) {
                    this.H_Table_Parvane4RowChanged(this, new H_Table_Parvane4RowChangeEvent(((H_Table_Parvane4Row)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.H_Table_Parvane4RowChanging != null)) {
                    this.H_Table_Parvane4RowChanging(this, new H_Table_Parvane4RowChangeEvent(((H_Table_Parvane4Row)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.H_Table_Parvane4RowDeleted != null)) {
                    this.H_Table_Parvane4RowDeleted(this, new H_Table_Parvane4RowChangeEvent(((H_Table_Parvane4Row)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.H_Table_Parvane4RowDeleting != null)) {
                    this.H_Table_Parvane4RowDeleting(this, new H_Table_Parvane4RowChangeEvent(((H_Table_Parvane4Row)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void RemoveH_Table_Parvane4Row(H_Table_Parvane4Row row) {
                this.Rows.Remove(row);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public static global::System.Xml.Schema.XmlSchemaComplexType GetTypedTableSchema(global::System.Xml.Schema.XmlSchemaSet xs) {
                global::System.Xml.Schema.XmlSchemaComplexType type = new global::System.Xml.Schema.XmlSchemaComplexType();
                global::System.Xml.Schema.XmlSchemaSequence sequence = new global::System.Xml.Schema.XmlSchemaSequence();
                DataSetParvane ds = new DataSetParvane();
                global::System.Xml.Schema.XmlSchemaAny any1 = new global::System.Xml.Schema.XmlSchemaAny();
                any1.Namespace = "http://www.w3.org/2001/XMLSchema";
                any1.MinOccurs = new decimal(0);
                any1.MaxOccurs = decimal.MaxValue;
                any1.ProcessContents = global::System.Xml.Schema.XmlSchemaContentProcessing.Lax;
                sequence.Items.Add(any1);
                global::System.Xml.Schema.XmlSchemaAny any2 = new global::System.Xml.Schema.XmlSchemaAny();
                any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1";
                any2.MinOccurs = new decimal(1);
                any2.ProcessContents = global::System.Xml.Schema.XmlSchemaContentProcessing.Lax;
                sequence.Items.Add(any2);
                global::System.Xml.Schema.XmlSchemaAttribute attribute1 = new global::System.Xml.Schema.XmlSchemaAttribute();
                attribute1.Name = "namespace";
                attribute1.FixedValue = ds.Namespace;
                type.Attributes.Add(attribute1);
                global::System.Xml.Schema.XmlSchemaAttribute attribute2 = new global::System.Xml.Schema.XmlSchemaAttribute();
                attribute2.Name = "tableTypeName";
                attribute2.FixedValue = "H_Table_Parvane4DataTable";
                type.Attributes.Add(attribute2);
                type.Particle = sequence;
                global::System.Xml.Schema.XmlSchema dsSchema = ds.GetSchemaSerializable();
                if (xs.Contains(dsSchema.TargetNamespace)) {
                    global::System.IO.MemoryStream s1 = new global::System.IO.MemoryStream();
                    global::System.IO.MemoryStream s2 = new global::System.IO.MemoryStream();
                    try {
                        global::System.Xml.Schema.XmlSchema schema = null;
                        dsSchema.Write(s1);
                        for (global::System.Collections.IEnumerator schemas = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator(); schemas.MoveNext(); ) {
                            schema = ((global::System.Xml.Schema.XmlSchema)(schemas.Current));
                            s2.SetLength(0);
                            schema.Write(s2);
                            if ((s1.Length == s2.Length)) {
                                s1.Position = 0;
                                s2.Position = 0;
                                for (; ((s1.Position != s1.Length) 
                                            && (s1.ReadByte() == s2.ReadByte())); ) {
                                    ;
                                }
                                if ((s1.Position == s1.Length)) {
                                    return type;
                                }
                            }
                        }
                    }
                    finally {
                        if ((s1 != null)) {
                            s1.Close();
                        }
                        if ((s2 != null)) {
                            s2.Close();
                        }
                    }
                }
                xs.Add(dsSchema);
                return type;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class amzakonadeganDehyarRow : global::System.Data.DataRow {
            
            private amzakonadeganDehyarDataTable tableamzakonadeganDehyar;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal amzakonadeganDehyarRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableamzakonadeganDehyar = ((amzakonadeganDehyarDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int code {
                get {
                    return ((int)(this[this.tableamzakonadeganDehyar.codeColumn]));
                }
                set {
                    this[this.tableamzakonadeganDehyar.codeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string amzakonade {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganDehyar.amzakonadeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'amzakonade\' in table \'amzakonadeganDehyar\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganDehyar.amzakonadeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string semat {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganDehyar.sematColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'semat\' in table \'amzakonadeganDehyar\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganDehyar.sematColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string name {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganDehyar.nameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'name\' in table \'amzakonadeganDehyar\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganDehyar.nameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string date_as {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganDehyar.date_asColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'date_as\' in table \'amzakonadeganDehyar\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganDehyar.date_asColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string date_ta {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganDehyar.date_taColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'date_ta\' in table \'amzakonadeganDehyar\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganDehyar.date_taColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_a {
                get {
                    return ((string)(this[this.tableamzakonadeganDehyar.code_aColumn]));
                }
                set {
                    this[this.tableamzakonadeganDehyar.code_aColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_sh {
                get {
                    return ((string)(this[this.tableamzakonadeganDehyar.code_shColumn]));
                }
                set {
                    this[this.tableamzakonadeganDehyar.code_shColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_b {
                get {
                    return ((string)(this[this.tableamzakonadeganDehyar.code_bColumn]));
                }
                set {
                    this[this.tableamzakonadeganDehyar.code_bColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_da {
                get {
                    return ((string)(this[this.tableamzakonadeganDehyar.code_daColumn]));
                }
                set {
                    this[this.tableamzakonadeganDehyar.code_daColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_dy {
                get {
                    return ((string)(this[this.tableamzakonadeganDehyar.code_dyColumn]));
                }
                set {
                    this[this.tableamzakonadeganDehyar.code_dyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool AsKarbar {
                get {
                    return ((bool)(this[this.tableamzakonadeganDehyar.AsKarbarColumn]));
                }
                set {
                    this[this.tableamzakonadeganDehyar.AsKarbarColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string AsEmza {
                get {
                    return ((string)(this[this.tableamzakonadeganDehyar.AsEmzaColumn]));
                }
                set {
                    this[this.tableamzakonadeganDehyar.AsEmzaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte[] amza {
                get {
                    try {
                        return ((byte[])(this[this.tableamzakonadeganDehyar.amzaColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'amza\' in table \'amzakonadeganDehyar\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganDehyar.amzaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsamzakonadeNull() {
                return this.IsNull(this.tableamzakonadeganDehyar.amzakonadeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetamzakonadeNull() {
                this[this.tableamzakonadeganDehyar.amzakonadeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IssematNull() {
                return this.IsNull(this.tableamzakonadeganDehyar.sematColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetsematNull() {
                this[this.tableamzakonadeganDehyar.sematColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsnameNull() {
                return this.IsNull(this.tableamzakonadeganDehyar.nameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetnameNull() {
                this[this.tableamzakonadeganDehyar.nameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Isdate_asNull() {
                return this.IsNull(this.tableamzakonadeganDehyar.date_asColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setdate_asNull() {
                this[this.tableamzakonadeganDehyar.date_asColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Isdate_taNull() {
                return this.IsNull(this.tableamzakonadeganDehyar.date_taColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setdate_taNull() {
                this[this.tableamzakonadeganDehyar.date_taColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsamzaNull() {
                return this.IsNull(this.tableamzakonadeganDehyar.amzaColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetamzaNull() {
                this[this.tableamzakonadeganDehyar.amzaColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public class amzakonadeganNazerRow : global::System.Data.DataRow {
            
            private amzakonadeganNazerDataTable tableamzakonadeganNazer;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal amzakonadeganNazerRow(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableamzakonadeganNazer = ((amzakonadeganNazerDataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public int code {
                get {
                    return ((int)(this[this.tableamzakonadeganNazer.codeColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer.codeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string amzakonade {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganNazer.amzakonadeColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'amzakonade\' in table \'amzakonadeganNazer\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganNazer.amzakonadeColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string semat {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganNazer.sematColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'semat\' in table \'amzakonadeganNazer\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganNazer.sematColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string name {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganNazer.nameColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'name\' in table \'amzakonadeganNazer\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganNazer.nameColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string date_as {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganNazer.date_asColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'date_as\' in table \'amzakonadeganNazer\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganNazer.date_asColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string date_ta {
                get {
                    try {
                        return ((string)(this[this.tableamzakonadeganNazer.date_taColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'date_ta\' in table \'amzakonadeganNazer\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganNazer.date_taColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_a {
                get {
                    return ((string)(this[this.tableamzakonadeganNazer.code_aColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer.code_aColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_sh {
                get {
                    return ((string)(this[this.tableamzakonadeganNazer.code_shColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer.code_shColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_b {
                get {
                    return ((string)(this[this.tableamzakonadeganNazer.code_bColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer.code_bColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_da {
                get {
                    return ((string)(this[this.tableamzakonadeganNazer.code_daColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer.code_daColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_dy {
                get {
                    return ((string)(this[this.tableamzakonadeganNazer.code_dyColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer.code_dyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool AsKarbar {
                get {
                    return ((bool)(this[this.tableamzakonadeganNazer.AsKarbarColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer.AsKarbarColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string AsEmza {
                get {
                    return ((string)(this[this.tableamzakonadeganNazer.AsEmzaColumn]));
                }
                set {
                    this[this.tableamzakonadeganNazer.AsEmzaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public byte[] amza {
                get {
                    try {
                        return ((byte[])(this[this.tableamzakonadeganNazer.amzaColumn]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'amza\' in table \'amzakonadeganNazer\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableamzakonadeganNazer.amzaColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsamzakonadeNull() {
                return this.IsNull(this.tableamzakonadeganNazer.amzakonadeColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetamzakonadeNull() {
                this[this.tableamzakonadeganNazer.amzakonadeColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IssematNull() {
                return this.IsNull(this.tableamzakonadeganNazer.sematColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetsematNull() {
                this[this.tableamzakonadeganNazer.sematColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsnameNull() {
                return this.IsNull(this.tableamzakonadeganNazer.nameColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetnameNull() {
                this[this.tableamzakonadeganNazer.nameColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Isdate_asNull() {
                return this.IsNull(this.tableamzakonadeganNazer.date_asColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setdate_asNull() {
                this[this.tableamzakonadeganNazer.date_asColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool Isdate_taNull() {
                return this.IsNull(this.tableamzakonadeganNazer.date_taColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void Setdate_taNull() {
                this[this.tableamzakonadeganNazer.date_taColumn] = global::System.Convert.DBNull;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public bool IsamzaNull() {
                return this.IsNull(this.tableamzakonadeganNazer.amzaColumn);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void SetamzaNull() {
                this[this.tableamzakonadeganNazer.amzaColumn] = global::System.Convert.DBNull;
            }
        }
        
        /// <summary>
        ///Represents strongly named DataRow class.
        ///</summary>
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class H_Table_Parvane5Row : global::System.Data.DataRow {
            
            private H_Table_Parvane5DataTable tableH_Table_Parvane5;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal H_Table_Parvane5Row(global::System.Data.DataRowBuilder rb) : 
                    base(rb) {
                this.tableH_Table_Parvane5 = ((H_Table_Parvane5DataTable)(this.Table));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public decimal Id {
                get {
                    return ((decimal)(this[this.tableH_Table_Parvane5.IdColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane5.IdColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_a {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.code_aColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane5.code_aColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_sh {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.code_shColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane5.code_shColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_b {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.code_bColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane5.code_bColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_da {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.code_daColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane5.code_daColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string code_dy {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.code_dyColumn]));
                }
                set {
                    this[this.tableH_Table_Parvane5.code_dyColumn] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT1 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT1Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT1Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT2 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT2Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT2Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT3 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT3Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT3Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT4 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT4Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT4Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT5 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT5Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT5Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT6 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT6Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT6Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT7 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT7Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT7Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT8 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT8Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT8Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT9 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT9Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT9Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT10 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT10Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT10Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT11 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT11Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT11Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT12 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT12Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT12Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT13 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT13Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT13Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT14 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT14Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT14Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT15 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT15Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT15Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT16 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT16Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT16Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT17 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT17Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT17Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT18 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT18Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT18Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT19 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT19Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT19Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT20 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT20Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT20Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT21 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT21Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT21Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT22 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT22Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT22Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT23 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT23Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT23Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT24 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT24Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT24Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT25 {
                get {
                    return ((string)(this[this.tableH_Table_Parvane5.TTTTT25Column]));
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT25Column] = value;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public string TTTTT26 {
                get {
                    try {
                        return ((string)(this[this.tableH_Table_Parvane5.TTTTT26Column]));
                    }
                    catch (global::System.InvalidCastException e) {
                        throw new global::System.Data.StrongTypingException("The value for column \'TTTTT26\' in table \'H_Table_Parvane5\' is DBNull.", e);
                    }
                }
                set {
                    this[this.tableH_Table_Parvane5.TTTTT26Column] = value;
                }
            }
        }
    }
}

#pragma warning restore 1591
