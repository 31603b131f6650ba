namespace Bravara {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class amzakonadeganNazerDataTable : global::System.Data.TypedTableBase<amzakonadeganNazerRow> {
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if ((this.es != null)) {
                    this.es(this, new amzakonadeganNazerRowChangeEvent(((amzakonadeganNazerRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.er != null)) {
                    this.er(this, new amzakonadeganNazerRowChangeEvent(((amzakonadeganNazerRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.eu != null)) {
                    this.eu(this, new amzakonadeganNazerRowChangeEvent(((amzakonadeganNazerRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.et != null)) {
                    this.et(this, new amzakonadeganNazerRowChangeEvent(((amzakonadeganNazerRow)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void RemoveamzakonadeganNazerRow(amzakonadeganNazerRow row) {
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
                attribute2.FixedValue = "amzakonadeganNazerDataTable";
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
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        [global::System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")]
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        public partial class H_Table_Parvane5DataTable : global::System.Data.TypedTableBase<H_Table_Parvane5Row> {
            
            private global::System.Data.DataColumn columnId;
            
            private global::System.Data.DataColumn columncode_a;
            
            private global::System.Data.DataColumn columncode_sh;
            
            private global::System.Data.DataColumn columncode_b;
            
            private global::System.Data.DataColumn columncode_da;
            
            private global::System.Data.DataColumn columncode_dy;
            
            private global::System.Data.DataColumn columnTTTTT1;
            
            private global::System.Data.DataColumn columnTTTTT2;
            
            private global::System.Data.DataColumn columnTTTTT3;
            
            private global::System.Data.DataColumn columnTTTTT4;
            
            private global::System.Data.DataColumn columnTTTTT5;
            
            private global::System.Data.DataColumn columnTTTTT6;
            
            private global::System.Data.DataColumn columnTTTTT7;
            
            private global::System.Data.DataColumn columnTTTTT8;
            
            private global::System.Data.DataColumn columnTTTTT9;
            
            private global::System.Data.DataColumn columnTTTTT10;
            
            private global::System.Data.DataColumn columnTTTTT11;
            
            private global::System.Data.DataColumn columnTTTTT12;
            
            private global::System.Data.DataColumn columnTTTTT13;
            
            private global::System.Data.DataColumn columnTTTTT14;
            
            private global::System.Data.DataColumn columnTTTTT15;
            
            private global::System.Data.DataColumn columnTTTTT16;
            
            private global::System.Data.DataColumn columnTTTTT17;
            
            private global::System.Data.DataColumn columnTTTTT18;
            
            private global::System.Data.DataColumn columnTTTTT19;
            
            private global::System.Data.DataColumn columnTTTTT20;
            
            private global::System.Data.DataColumn columnTTTTT21;
            
            private global::System.Data.DataColumn columnTTTTT22;
            
            private global::System.Data.DataColumn columnTTTTT23;
            
            private global::System.Data.DataColumn columnTTTTT24;
            
            private global::System.Data.DataColumn columnTTTTT25;
            
            private global::System.Data.DataColumn columnTTTTT26;
            
            private global::System.Data.DataColumn columnTTTTT27;
            
            private global::System.Data.DataColumn columnErsal;
            
            private global::System.Data.DataColumn columnErsal2;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane5DataTable() {
                this.TableName = "H_Table_Parvane5";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal H_Table_Parvane5DataTable(global::System.Data.DataTable table) {
                this.TableName = table.TableName;
                if ((table.CaseSensitive != table.DataSet.CaseSensitive)) {
                    this.CaseSensitive = table.CaseSensitive;
                }
                if ((table.Locale.ToString() != table.DataSet.Locale.ToString())) {
                    this.Locale = table.Locale;
                }
                if ((table.Namespace != table.DataSet.Namespace)) {
                    this.Namespace = table.Namespace;
                }
                this.Prefix = table.Prefix;
                this.MinimumCapacity = table.MinimumCapacity;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected H_Table_Parvane5DataTable(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) : 
                    base(info, context) {
                this.InitVars();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn IdColumn {
                get {
                    return this.columnId;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn code_aColumn {
                get {
                    return this.columncode_a;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn code_shColumn {
                get {
                    return this.columncode_sh;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn code_bColumn {
                get {
                    return this.columncode_b;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn code_daColumn {
                get {
                    return this.columncode_da;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn code_dyColumn {
                get {
                    return this.columncode_dy;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT1Column {
                get {
                    return this.columnTTTTT1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT2Column {
                get {
                    return this.columnTTTTT2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT3Column {
                get {
                    return this.columnTTTTT3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT4Column {
                get {
                    return this.columnTTTTT4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT5Column {
                get {
                    return this.columnTTTTT5;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT6Column {
                get {
                    return this.columnTTTTT6;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT7Column {
                get {
                    return this.columnTTTTT7;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT8Column {
                get {
                    return this.columnTTTTT8;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT9Column {
                get {
                    return this.columnTTTTT9;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT10Column {
                get {
                    return this.columnTTTTT10;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT11Column {
                get {
                    return this.columnTTTTT11;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT12Column {
                get {
                    return this.columnTTTTT12;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT13Column {
                get {
                    return this.columnTTTTT13;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT14Column {
                get {
                    return this.columnTTTTT14;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT15Column {
                get {
                    return this.columnTTTTT15;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT16Column {
                get {
                    return this.columnTTTTT16;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT17Column {
                get {
                    return this.columnTTTTT17;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT18Column {
                get {
                    return this.columnTTTTT18;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT19Column {
                get {
                    return this.columnTTTTT19;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT20Column {
                get {
                    return this.columnTTTTT20;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT21Column {
                get {
                    return this.columnTTTTT21;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT22Column {
                get {
                    return this.columnTTTTT22;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT23Column {
                get {
                    return this.columnTTTTT23;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT24Column {
                get {
                    return this.columnTTTTT24;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT25Column {
                get {
                    return this.columnTTTTT25;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT26Column {
                get {
                    return this.columnTTTTT26;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTT27Column {
                get {
                    return this.columnTTTTT27;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ErsalColumn {
                get {
                    return this.columnErsal;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn Ersal2Column {
                get {
                    return this.columnErsal2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane5Row this[int index] {
                get {
                    return ((H_Table_Parvane5Row)(this.Rows[index]));
                }
            }
            
            public event H_Table_Parvane5RowChangeEventHandler H_Table_Parvane5RowChanging;
            
            public event H_Table_Parvane5RowChangeEventHandler H_Table_Parvane5RowChanged;
            
            public event H_Table_Parvane5RowChangeEventHandler H_Table_Parvane5RowDeleting;
            
            public event H_Table_Parvane5RowChangeEventHandler H_Table_Parvane5RowDeleted;
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddH_Table_Parvane5Row(H_Table_Parvane5Row row) {
                this.Rows.Add(row);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane5Row AddH_Table_Parvane5Row(decimal Id, string code_a, string code_sh, string code_b, string code_da, string code_dy, string TTTTT1, string TTTTT2, string TTTTT3, string TTTTT4, string TTTTT5, string TTTTT6, string TTTTT7, string TTTTT8, string TTTTT9, string TTTTT10, string TTTTT11, string TTTTT12, string TTTTT13, string TTTTT14, string TTTTT15, string TTTTT16, string TTTTT17, string TTTTT18, string TTTTT19, string TTTTT20, string TTTTT21, string TTTTT22, string TTTTT23, string TTTTT24, string TTTTT25, string TTTTT26, string TTTTT27, bool Ersal, bool Ersal2) {
                H_Table_Parvane5Row rowH_Table_Parvane5Row = ((H_Table_Parvane5Row)(this.NewRow()));
                object[] columnValuesArray = new object[] {
                        Id,
                        code_a,
                        code_sh,
                        code_b,
                        code_da,
                        code_dy,
                        TTTTT1,
                        TTTTT2,
                        TTTTT3,
                        TTTTT4,
                        TTTTT5,
                        TTTTT6,
                        TTTTT7,
                        TTTTT8,
                        TTTTT9,
                        TTTTT10,
                        TTTTT11,
                        TTTTT12,
                        TTTTT13,
                        TTTTT14,
                        TTTTT15,
                        TTTTT16,
                        TTTTT17,
                        TTTTT18,
                        TTTTT19,
                        TTTTT20,
                        TTTTT21,
                        TTTTT22,
                        TTTTT23,
                        TTTTT24,
                        TTTTT25,
                        TTTTT26,
                        TTTTT27,
                        Ersal,
                        Ersal2};
                rowH_Table_Parvane5Row.ItemArray = columnValuesArray;
                this.Rows.Add(rowH_Table_Parvane5Row);
                return rowH_Table_Parvane5Row;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                H_Table_Parvane5DataTable cln = ((H_Table_Parvane5DataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new H_Table_Parvane5DataTable();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnId = base.Columns["Id"];
                this.columncode_a = base.Columns["code_a"];
                this.columncode_sh = base.Columns["code_sh"];
                this.columncode_b = base.Columns["code_b"];
                this.columncode_da = base.Columns["code_da"];
                this.columncode_dy = base.Columns["code_dy"];
                this.columnTTTTT1 = base.Columns["TTTTT1"];
                this.columnTTTTT2 = base.Columns["TTTTT2"];
                this.columnTTTTT3 = base.Columns["TTTTT3"];
                this.columnTTTTT4 = base.Columns["TTTTT4"];
                this.columnTTTTT5 = base.Columns["TTTTT5"];
                this.columnTTTTT6 = base.Columns["TTTTT6"];
                this.columnTTTTT7 = base.Columns["TTTTT7"];
                this.columnTTTTT8 = base.Columns["TTTTT8"];
                this.columnTTTTT9 = base.Columns["TTTTT9"];
                this.columnTTTTT10 = base.Columns["TTTTT10"];
                this.columnTTTTT11 = base.Columns["TTTTT11"];
                this.columnTTTTT12 = base.Columns["TTTTT12"];
                this.columnTTTTT13 = base.Columns["TTTTT13"];
                this.columnTTTTT14 = base.Columns["TTTTT14"];
                this.columnTTTTT15 = base.Columns["TTTTT15"];
                this.columnTTTTT16 = base.Columns["TTTTT16"];
                this.columnTTTTT17 = base.Columns["TTTTT17"];
                this.columnTTTTT18 = base.Columns["TTTTT18"];
                this.columnTTTTT19 = base.Columns["TTTTT19"];
                this.columnTTTTT20 = base.Columns["TTTTT20"];
                this.columnTTTTT21 = base.Columns["TTTTT21"];
                this.columnTTTTT22 = base.Columns["TTTTT22"];
                this.columnTTTTT23 = base.Columns["TTTTT23"];
                this.columnTTTTT24 = base.Columns["TTTTT24"];
                this.columnTTTTT25 = base.Columns["TTTTT25"];
                this.columnTTTTT26 = base.Columns["TTTTT26"];
                this.columnTTTTT27 = base.Columns["TTTTT27"];
                this.columnErsal = base.Columns["Ersal"];
                this.columnErsal2 = base.Columns["Ersal2"];
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            private void InitClass() {
                this.columnId = new global::System.Data.DataColumn("Id", typeof(decimal), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnId);
                this.columncode_a = new global::System.Data.DataColumn("code_a", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode_a);
                this.columncode_sh = new global::System.Data.DataColumn("code_sh", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode_sh);
                this.columncode_b = new global::System.Data.DataColumn("code_b", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode_b);
                this.columncode_da = new global::System.Data.DataColumn("code_da", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode_da);
                this.columncode_dy = new global::System.Data.DataColumn("code_dy", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode_dy);
                this.columnTTTTT1 = new global::System.Data.DataColumn("TTTTT1", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT1);
                this.columnTTTTT2 = new global::System.Data.DataColumn("TTTTT2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT2);
                this.columnTTTTT3 = new global::System.Data.DataColumn("TTTTT3", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT3);
                this.columnTTTTT4 = new global::System.Data.DataColumn("TTTTT4", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT4);
                this.columnTTTTT5 = new global::System.Data.DataColumn("TTTTT5", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT5);
                this.columnTTTTT6 = new global::System.Data.DataColumn("TTTTT6", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT6);
                this.columnTTTTT7 = new global::System.Data.DataColumn("TTTTT7", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT7);
                this.columnTTTTT8 = new global::System.Data.DataColumn("TTTTT8", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT8);
                this.columnTTTTT9 = new global::System.Data.DataColumn("TTTTT9", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT9);
                this.columnTTTTT10 = new global::System.Data.DataColumn("TTTTT10", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT10);
                this.columnTTTTT11 = new global::System.Data.DataColumn("TTTTT11", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT11);
                this.columnTTTTT12 = new global::System.Data.DataColumn("TTTTT12", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT12);
                this.columnTTTTT13 = new global::System.Data.DataColumn("TTTTT13", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT13);
                this.columnTTTTT14 = new global::System.Data.DataColumn("TTTTT14", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT14);
                this.columnTTTTT15 = new global::System.Data.DataColumn("TTTTT15", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT15);
                this.columnTTTTT16 = new global::System.Data.DataColumn("TTTTT16", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT16);
                this.columnTTTTT17 = new global::System.Data.DataColumn("TTTTT17", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT17);
                this.columnTTTTT18 = new global::System.Data.DataColumn("TTTTT18", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT18);
                this.columnTTTTT19 = new global::System.Data.DataColumn("TTTTT19", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT19);
                this.columnTTTTT20 = new global::System.Data.DataColumn("TTTTT20", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT20);
                this.columnTTTTT21 = new global::System.Data.DataColumn("TTTTT21", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT21);
                this.columnTTTTT22 = new global::System.Data.DataColumn("TTTTT22", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT22);
                this.columnTTTTT23 = new global::System.Data.DataColumn("TTTTT23", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT23);
                this.columnTTTTT24 = new global::System.Data.DataColumn("TTTTT24", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT24);
                this.columnTTTTT25 = new global::System.Data.DataColumn("TTTTT25", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT25);
                this.columnTTTTT26 = new global::System.Data.DataColumn("TTTTT26", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT26);
                this.columnTTTTT27 = new global::System.Data.DataColumn("TTTTT27", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTT27);
                this.columnErsal = new global::System.Data.DataColumn("Ersal", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnErsal);
                this.columnErsal2 = new global::System.Data.DataColumn("Ersal2", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnErsal2);
                this.Constraints.Add(new global::System.Data.UniqueConstraint("Constraint11", new global::System.Data.DataColumn[] {
                                this.columnId,
                                this.columncode_a,
                                this.columncode_sh,
                                this.columncode_b,
                                this.columncode_da,
                                this.columncode_dy}, false));
                this.columnId.AllowDBNull = false;
                this.columncode_a.AllowDBNull = false;
                this.columncode_a.MaxLength = 10;
                this.columncode_sh.AllowDBNull = false;
                this.columncode_sh.MaxLength = 10;
                this.columncode_b.AllowDBNull = false;
                this.columncode_b.MaxLength = 10;
                this.columncode_da.AllowDBNull = false;
                this.columncode_da.MaxLength = 10;
                this.columncode_dy.AllowDBNull = false;
                this.columncode_dy.MaxLength = 50;
                this.columnTTTTT1.AllowDBNull = false;
                this.columnTTTTT1.MaxLength = 50;
                this.columnTTTTT2.AllowDBNull = false;
                this.columnTTTTT2.MaxLength = 50;
                this.columnTTTTT3.AllowDBNull = false;
                this.columnTTTTT3.MaxLength = 50;
                this.columnTTTTT4.AllowDBNull = false;
                this.columnTTTTT4.MaxLength = 50;
                this.columnTTTTT5.AllowDBNull = false;
                this.columnTTTTT5.MaxLength = 50;
                this.columnTTTTT6.AllowDBNull = false;
                this.columnTTTTT6.MaxLength = 50;
                this.columnTTTTT7.AllowDBNull = false;
                this.columnTTTTT7.MaxLength = 50;
                this.columnTTTTT8.AllowDBNull = false;
                this.columnTTTTT8.MaxLength = 50;
                this.columnTTTTT9.AllowDBNull = false;
                this.columnTTTTT9.MaxLength = 50;
                this.columnTTTTT10.AllowDBNull = false;
                this.columnTTTTT10.MaxLength = 50;
                this.columnTTTTT11.AllowDBNull = false;
                this.columnTTTTT11.MaxLength = 300;
                this.columnTTTTT12.AllowDBNull = false;
                this.columnTTTTT12.MaxLength = 50;
                this.columnTTTTT13.AllowDBNull = false;
                this.columnTTTTT13.MaxLength = 50;
                this.columnTTTTT14.AllowDBNull = false;
                this.columnTTTTT14.MaxLength = 50;
                this.columnTTTTT15.AllowDBNull = false;
                this.columnTTTTT15.MaxLength = 50;
                this.columnTTTTT16.AllowDBNull = false;
                this.columnTTTTT16.MaxLength = 50;
                this.columnTTTTT17.AllowDBNull = false;
                this.columnTTTTT17.MaxLength = 50;
                this.columnTTTTT18.AllowDBNull = false;
                this.columnTTTTT18.MaxLength = 50;
                this.columnTTTTT19.AllowDBNull = false;
                this.columnTTTTT19.MaxLength = 50;
                this.columnTTTTT20.AllowDBNull = false;
                this.columnTTTTT20.MaxLength = 50;
                this.columnTTTTT21.AllowDBNull = false;
                this.columnTTTTT21.MaxLength = 50;
                this.columnTTTTT22.AllowDBNull = false;
                this.columnTTTTT22.MaxLength = 50;
                this.columnTTTTT23.AllowDBNull = false;
                this.columnTTTTT23.MaxLength = 300;
                this.columnTTTTT24.AllowDBNull = false;
                this.columnTTTTT24.MaxLength = 50;
                this.columnTTTTT25.AllowDBNull = false;
                this.columnTTTTT25.MaxLength = 50;
                this.columnTTTTT26.MaxLength = 300;
                this.columnTTTTT27.MaxLength = 300;
                this.columnErsal.AllowDBNull = false;
                this.columnErsal2.AllowDBNull = false;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane5Row NewH_Table_Parvane5Row() {
                return ((H_Table_Parvane5Row)(this.NewRow()));
            }
        }
    }
}
