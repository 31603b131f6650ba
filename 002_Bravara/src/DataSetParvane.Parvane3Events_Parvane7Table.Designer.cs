namespace Bravara {
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        // TypedTableHandler For H_Table_Parvane3DataTable 
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class H_Table_Parvane3DataTable : global::System.Data.TypedTableBase<H_Table_Parvane3Row> {

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane3Row NewH_Table_Parvane3Row() {
                return ((H_Table_Parvane3Row)(this.NewRow()));
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new H_Table_Parvane3Row(builder);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(H_Table_Parvane3Row);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if ((this.fi != null)) {
                    this.fi(this, new H_Table_Parvane3RowChangeEvent(((H_Table_Parvane3Row)(e.Row)), e.Action));
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.fh != null)) {
                    this.fh(this, new H_Table_Parvane3RowChangeEvent(((H_Table_Parvane3Row)(e.Row)), e.Action));
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.fk != null)) {
                    this.fk(this, new H_Table_Parvane3RowChangeEvent(((H_Table_Parvane3Row)(e.Row)), e.Action));
                }
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.fj != null)) {
                    this.fj(this, new H_Table_Parvane3RowChangeEvent(((H_Table_Parvane3Row)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void RemoveH_Table_Parvane3Row(H_Table_Parvane3Row row) {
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
                attribute2.FixedValue = "H_Table_Parvane3DataTable";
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

        // TypedTableHandler For H_Table_Parvane7DataTable 
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        [global::System.Serializable()]
        [global::System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")]
        [global::System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")]
        public partial class H_Table_Parvane7DataTable : global::System.Data.TypedTableBase<H_Table_Parvane7Row> {
            
            private global::System.Data.DataColumn columnId;
            
            private global::System.Data.DataColumn columncode_a;
            
            private global::System.Data.DataColumn columncode_sh;
            
            private global::System.Data.DataColumn columncode_b;
            
            private global::System.Data.DataColumn columncode_da;
            
            private global::System.Data.DataColumn columncode_dy;
            
            private global::System.Data.DataColumn columnTTTTTTT1;
            
            private global::System.Data.DataColumn columnTTTTTTT2;
            
            private global::System.Data.DataColumn columnTTTTTTT3;
            
            private global::System.Data.DataColumn columnTTTTTTT4;
            
            private global::System.Data.DataColumn columnTTTTTTT5;
            
            private global::System.Data.DataColumn columnTTTTTTT6;
            
            private global::System.Data.DataColumn columnTTTTTTT7;
            
            private global::System.Data.DataColumn columnTTTTTTT8;
            
            private global::System.Data.DataColumn columnTTTTTTT9;
            
            private global::System.Data.DataColumn columnTTTTTTT10;
            
            private global::System.Data.DataColumn columnTTTTTTT11;
            
            private global::System.Data.DataColumn columnTTTTTTT12;
            
            private global::System.Data.DataColumn columnTTTTTTT13;
            
            private global::System.Data.DataColumn columnTTTTTTT14;
            
            private global::System.Data.DataColumn columnTTTTTTT15;
            
            private global::System.Data.DataColumn columnTTTTTTT16;
            
            private global::System.Data.DataColumn columnTTTTTTT17;
            
            private global::System.Data.DataColumn columnTTTTTTT18;
            
            private global::System.Data.DataColumn columnTTTTTTT19;
            
            private global::System.Data.DataColumn columnTTTTTTT20;
            
            private global::System.Data.DataColumn columnTTTTTTT21;
            
            private global::System.Data.DataColumn columnTTTTTTT22;
            
            private global::System.Data.DataColumn columnTTTTTTT23;
            
            private global::System.Data.DataColumn columnTTTTTTT24;
            
            private global::System.Data.DataColumn columnTTTTTTT25;
            
            private global::System.Data.DataColumn columnTTTTTTT26;
            
            private global::System.Data.DataColumn columnTTTTTTT27;
            
            private global::System.Data.DataColumn columnTTTTTTT28;
            
            private global::System.Data.DataColumn columnTTTTTTT29;
            
            private global::System.Data.DataColumn columnTTTTTTT30;
            
            private global::System.Data.DataColumn columnTTTTTTT31;
            
            private global::System.Data.DataColumn columnTTTTTTT32;
            
            private global::System.Data.DataColumn columnTTTTTTT33;
            
            private global::System.Data.DataColumn columnTTTTTTT34;
            
            private global::System.Data.DataColumn columnTTTTTTT35;
            
            private global::System.Data.DataColumn columnTTTTTTT36;
            
            private global::System.Data.DataColumn columnTTTTTTT37;
            
            private global::System.Data.DataColumn columnTTTTTTT38;
            
            private global::System.Data.DataColumn columnTTTTTTT39;
            
            private global::System.Data.DataColumn columnTTTTTTT40;
            
            private global::System.Data.DataColumn columnTTTTTTT41;
            
            private global::System.Data.DataColumn columnTTTTTTT42;
            
            private global::System.Data.DataColumn columnErsal;
            
            private global::System.Data.DataColumn columnTTTTTTT43;
            
            private global::System.Data.DataColumn columnTTTTTTT44;
            
            private global::System.Data.DataColumn columnTTTTTTT45;
            
            private global::System.Data.DataColumn columnTTTTTTT46;
            
            private global::System.Data.DataColumn columnTTTTTTT47;
            
            private global::System.Data.DataColumn columnTTTTTTT48;
            
            private global::System.Data.DataColumn columnchekP;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane7DataTable() {
                this.TableName = "H_Table_Parvane7";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal H_Table_Parvane7DataTable(global::System.Data.DataTable table) {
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
            protected H_Table_Parvane7DataTable(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) : 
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
            public global::System.Data.DataColumn TTTTTTT1Column {
                get {
                    return this.columnTTTTTTT1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT2Column {
                get {
                    return this.columnTTTTTTT2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT3Column {
                get {
                    return this.columnTTTTTTT3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT4Column {
                get {
                    return this.columnTTTTTTT4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT5Column {
                get {
                    return this.columnTTTTTTT5;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT6Column {
                get {
                    return this.columnTTTTTTT6;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT7Column {
                get {
                    return this.columnTTTTTTT7;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT8Column {
                get {
                    return this.columnTTTTTTT8;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT9Column {
                get {
                    return this.columnTTTTTTT9;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT10Column {
                get {
                    return this.columnTTTTTTT10;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT11Column {
                get {
                    return this.columnTTTTTTT11;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT12Column {
                get {
                    return this.columnTTTTTTT12;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT13Column {
                get {
                    return this.columnTTTTTTT13;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT14Column {
                get {
                    return this.columnTTTTTTT14;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT15Column {
                get {
                    return this.columnTTTTTTT15;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT16Column {
                get {
                    return this.columnTTTTTTT16;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT17Column {
                get {
                    return this.columnTTTTTTT17;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT18Column {
                get {
                    return this.columnTTTTTTT18;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT19Column {
                get {
                    return this.columnTTTTTTT19;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT20Column {
                get {
                    return this.columnTTTTTTT20;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT21Column {
                get {
                    return this.columnTTTTTTT21;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT22Column {
                get {
                    return this.columnTTTTTTT22;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT23Column {
                get {
                    return this.columnTTTTTTT23;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT24Column {
                get {
                    return this.columnTTTTTTT24;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT25Column {
                get {
                    return this.columnTTTTTTT25;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT26Column {
                get {
                    return this.columnTTTTTTT26;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT27Column {
                get {
                    return this.columnTTTTTTT27;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT28Column {
                get {
                    return this.columnTTTTTTT28;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT29Column {
                get {
                    return this.columnTTTTTTT29;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT30Column {
                get {
                    return this.columnTTTTTTT30;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT31Column {
                get {
                    return this.columnTTTTTTT31;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT32Column {
                get {
                    return this.columnTTTTTTT32;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT33Column {
                get {
                    return this.columnTTTTTTT33;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT34Column {
                get {
                    return this.columnTTTTTTT34;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT35Column {
                get {
                    return this.columnTTTTTTT35;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT36Column {
                get {
                    return this.columnTTTTTTT36;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT37Column {
                get {
                    return this.columnTTTTTTT37;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT38Column {
                get {
                    return this.columnTTTTTTT38;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT39Column {
                get {
                    return this.columnTTTTTTT39;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT40Column {
                get {
                    return this.columnTTTTTTT40;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT41Column {
                get {
                    return this.columnTTTTTTT41;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT42Column {
                get {
                    return this.columnTTTTTTT42;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ErsalColumn {
                get {
                    return this.columnErsal;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT43Column {
                get {
                    return this.columnTTTTTTT43;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT44Column {
                get {
                    return this.columnTTTTTTT44;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT45Column {
                get {
                    return this.columnTTTTTTT45;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT46Column {
                get {
                    return this.columnTTTTTTT46;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT47Column {
                get {
                    return this.columnTTTTTTT47;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTTT48Column {
                get {
                    return this.columnTTTTTTT48;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn chekPColumn {
                get {
                    return this.columnchekP;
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
            public H_Table_Parvane7Row this[int index] {
                get {
                    return ((H_Table_Parvane7Row)(this.Rows[index]));
                }
            }

            public event H_Table_Parvane7RowChangeEventHandler H_Table_Parvane7RowChanging;

            public event H_Table_Parvane7RowChangeEventHandler H_Table_Parvane7RowChanged;

            public event H_Table_Parvane7RowChangeEventHandler H_Table_Parvane7RowDeleting;

            public event H_Table_Parvane7RowChangeEventHandler H_Table_Parvane7RowDeleted;

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddH_Table_Parvane7Row(H_Table_Parvane7Row row) {
                this.Rows.Add(row);
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane7Row AddH_Table_Parvane7Row(decimal Id, string code_a, string code_sh, string code_b, string code_da, string code_dy, string TTTTTTT1, string TTTTTTT2, string TTTTTTT3, string TTTTTTT4, string TTTTTTT5, string TTTTTTT6, string TTTTTTT7, string TTTTTTT8, string TTTTTTT9, string TTTTTTT10, string TTTTTTT11, string TTTTTTT12, string TTTTTTT13, string TTTTTTT14, string TTTTTTT15, string TTTTTTT16, string TTTTTTT17, string TTTTTTT18, string TTTTTTT19, string TTTTTTT20, string TTTTTTT21, string TTTTTTT22, string TTTTTTT23, string TTTTTTT24, string TTTTTTT25, string TTTTTTT26, string TTTTTTT27, string TTTTTTT28, string TTTTTTT29, string TTTTTTT30, string TTTTTTT31, string TTTTTTT32, string TTTTTTT33, string TTTTTTT34, string TTTTTTT35, string TTTTTTT36, string TTTTTTT37, string TTTTTTT38, string TTTTTTT39, string TTTTTTT40, string TTTTTTT41, string TTTTTTT42, bool Ersal, string TTTTTTT43, string TTTTTTT44, string TTTTTTT45, string TTTTTTT46, string TTTTTTT47, string TTTTTTT48, bool chekP) {
                H_Table_Parvane7Row rowH_Table_Parvane7Row = ((H_Table_Parvane7Row)(this.NewRow()));
                object[] columnValuesArray = new object[] {
                        Id,
                        code_a,
                        code_sh,
                        code_b,
                        code_da,
                        code_dy,
                        TTTTTTT1,
                        TTTTTTT2,
                        TTTTTTT3,
                        TTTTTTT4,
                        TTTTTTT5,
                        TTTTTTT6,
                        TTTTTTT7,
                        TTTTTTT8,
                        TTTTTTT9,
                        TTTTTTT10,
                        TTTTTTT11,
                        TTTTTTT12,
                        TTTTTTT13,
                        TTTTTTT14,
                        TTTTTTT15,
                        TTTTTTT16,
                        TTTTTTT17,
                        TTTTTTT18,
                        TTTTTTT19,
                        TTTTTTT20,
                        TTTTTTT21,
                        TTTTTTT22,
                        TTTTTTT23,
                        TTTTTTT24,
                        TTTTTTT25,
                        TTTTTTT26,
                        TTTTTTT27,
                        TTTTTTT28,
                        TTTTTTT29,
                        TTTTTTT30,
                        TTTTTTT31,
                        TTTTTTT32,
                        TTTTTTT33,
                        TTTTTTT34,
                        TTTTTTT35,
                        TTTTTTT36,
                        TTTTTTT37,
                        TTTTTTT38,
                        TTTTTTT39,
                        TTTTTTT40,
                        TTTTTTT41,
                        TTTTTTT42,
                        Ersal,
                        TTTTTTT43,
                        TTTTTTT44,
                        TTTTTTT45,
                        TTTTTTT46,
                        TTTTTTT47,
                        TTTTTTT48,
                        chekP};
                rowH_Table_Parvane7Row.ItemArray = columnValuesArray;
                this.Rows.Add(rowH_Table_Parvane7Row);
                return rowH_Table_Parvane7Row;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                H_Table_Parvane7DataTable cln = ((H_Table_Parvane7DataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new H_Table_Parvane7DataTable();
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnId = base.Columns["Id"];
                this.columncode_a = base.Columns["code_a"];
                this.columncode_sh = base.Columns["code_sh"];
                this.columncode_b = base.Columns["code_b"];
                this.columncode_da = base.Columns["code_da"];
                this.columncode_dy = base.Columns["code_dy"];
                this.columnTTTTTTT1 = base.Columns["TTTTTTT1"];
                this.columnTTTTTTT2 = base.Columns["TTTTTTT2"];
                this.columnTTTTTTT3 = base.Columns["TTTTTTT3"];
                this.columnTTTTTTT4 = base.Columns["TTTTTTT4"];
                this.columnTTTTTTT5 = base.Columns["TTTTTTT5"];
                this.columnTTTTTTT6 = base.Columns["TTTTTTT6"];
                this.columnTTTTTTT7 = base.Columns["TTTTTTT7"];
                this.columnTTTTTTT8 = base.Columns["TTTTTTT8"];
                this.columnTTTTTTT9 = base.Columns["TTTTTTT9"];
                this.columnTTTTTTT10 = base.Columns["TTTTTTT10"];
                this.columnTTTTTTT11 = base.Columns["TTTTTTT11"];
                this.columnTTTTTTT12 = base.Columns["TTTTTTT12"];
                this.columnTTTTTTT13 = base.Columns["TTTTTTT13"];
                this.columnTTTTTTT14 = base.Columns["TTTTTTT14"];
                this.columnTTTTTTT15 = base.Columns["TTTTTTT15"];
                this.columnTTTTTTT16 = base.Columns["TTTTTTT16"];
                this.columnTTTTTTT17 = base.Columns["TTTTTTT17"];
                this.columnTTTTTTT18 = base.Columns["TTTTTTT18"];
                this.columnTTTTTTT19 = base.Columns["TTTTTTT19"];
                this.columnTTTTTTT20 = base.Columns["TTTTTTT20"];
                this.columnTTTTTTT21 = base.Columns["TTTTTTT21"];
                this.columnTTTTTTT22 = base.Columns["TTTTTTT22"];
                this.columnTTTTTTT23 = base.Columns["TTTTTTT23"];
                this.columnTTTTTTT24 = base.Columns["TTTTTTT24"];
                this.columnTTTTTTT25 = base.Columns["TTTTTTT25"];
                this.columnTTTTTTT26 = base.Columns["TTTTTTT26"];
                this.columnTTTTTTT27 = base.Columns["TTTTTTT27"];
                this.columnTTTTTTT28 = base.Columns["TTTTTTT28"];
                this.columnTTTTTTT29 = base.Columns["TTTTTTT29"];
                this.columnTTTTTTT30 = base.Columns["TTTTTTT30"];
                this.columnTTTTTTT31 = base.Columns["TTTTTTT31"];
                this.columnTTTTTTT32 = base.Columns["TTTTTTT32"];
                this.columnTTTTTTT33 = base.Columns["TTTTTTT33"];
                this.columnTTTTTTT34 = base.Columns["TTTTTTT34"];
                this.columnTTTTTTT35 = base.Columns["TTTTTTT35"];
                this.columnTTTTTTT36 = base.Columns["TTTTTTT36"];
                this.columnTTTTTTT37 = base.Columns["TTTTTTT37"];
                this.columnTTTTTTT38 = base.Columns["TTTTTTT38"];
                this.columnTTTTTTT39 = base.Columns["TTTTTTT39"];
                this.columnTTTTTTT40 = base.Columns["TTTTTTT40"];
                this.columnTTTTTTT41 = base.Columns["TTTTTTT41"];
                this.columnTTTTTTT42 = base.Columns["TTTTTTT42"];
                this.columnErsal = base.Columns["Ersal"];
                this.columnTTTTTTT43 = base.Columns["TTTTTTT43"];
                this.columnTTTTTTT44 = base.Columns["TTTTTTT44"];
                this.columnTTTTTTT45 = base.Columns["TTTTTTT45"];
                this.columnTTTTTTT46 = base.Columns["TTTTTTT46"];
                this.columnTTTTTTT47 = base.Columns["TTTTTTT47"];
                this.columnTTTTTTT48 = base.Columns["TTTTTTT48"];
                this.columnchekP = base.Columns["chekP"];
            }
        }
    }
}

#pragma warning restore 1591
