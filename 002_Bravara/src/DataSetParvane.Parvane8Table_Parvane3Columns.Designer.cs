namespace Bravara {
    
    
    public partial class DataSetParvane : global::System.Data.DataSet {
        public partial class H_Table_Parvane8DataTable : global::System.Data.TypedTableBase<H_Table_Parvane8Row> {
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane8Row AddH_Table_Parvane8Row(decimal Id, string code_a, string code_sh, string code_b, string code_da, string code_dy, string Onvan, string CodeP, string BazdidKonande, string DateB, string Khadamat, string ManbaeMABKH, string MahaleVariz, string EstelamAMZ, string PeshraftFiziki, string Mofad99, string Formha16, string SharhKh, string MizanAvarez, string MizanTakhfif, string MizanVarizi, string MohasebeABKH, string NameFE, string Mobile, string ArzyabiNSNA) {
                H_Table_Parvane8Row rowH_Table_Parvane8Row = ((H_Table_Parvane8Row)(this.NewRow()));
                object[] columnValuesArray = new object[] {
                        Id,
                        code_a,
                        code_sh,
                        code_b,
                        code_da,
                        code_dy,
                        Onvan,
                        CodeP,
                        BazdidKonande,
                        DateB,
                        Khadamat,
                        ManbaeMABKH,
                        MahaleVariz,
                        EstelamAMZ,
                        PeshraftFiziki,
                        Mofad99,
                        Formha16,
                        SharhKh,
                        MizanAvarez,
                        MizanTakhfif,
                        MizanVarizi,
                        MohasebeABKH,
                        NameFE,
                        Mobile,
                        ArzyabiNSNA};
                rowH_Table_Parvane8Row.ItemArray = columnValuesArray;
                this.Rows.Add(rowH_Table_Parvane8Row);
                return rowH_Table_Parvane8Row;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                H_Table_Parvane8DataTable cln = ((H_Table_Parvane8DataTable)(base.Clone()));
                cln.InitVars();
                return cln;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new H_Table_Parvane8DataTable();
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                this.columnId = base.Columns["Id"];
                this.columncode_a = base.Columns["code_a"];
                this.columncode_sh = base.Columns["code_sh"];
                this.columncode_b = base.Columns["code_b"];
                this.columncode_da = base.Columns["code_da"];
                this.columncode_dy = base.Columns["code_dy"];
                this.columnOnvan = base.Columns["Onvan"];
                this.columnCodeP = base.Columns["CodeP"];
                this.columnBazdidKonande = base.Columns["BazdidKonande"];
                this.columnDateB = base.Columns["DateB"];
                this.columnKhadamat = base.Columns["Khadamat"];
                this.columnManbaeMABKH = base.Columns["ManbaeMABKH"];
                this.columnMahaleVariz = base.Columns["MahaleVariz"];
                this.columnEstelamAMZ = base.Columns["EstelamAMZ"];
                this.columnPeshraftFiziki = base.Columns["PeshraftFiziki"];
                this.columnMofad99 = base.Columns["Mofad99"];
                this.columnFormha16 = base.Columns["Formha16"];
                this.columnSharhKh = base.Columns["SharhKh"];
                this.columnMizanAvarez = base.Columns["MizanAvarez"];
                this.columnMizanTakhfif = base.Columns["MizanTakhfif"];
                this.columnMizanVarizi = base.Columns["MizanVarizi"];
                this.columnMohasebeABKH = base.Columns["MohasebeABKH"];
                this.columnNameFE = base.Columns["NameFE"];
                this.columnMobile = base.Columns["Mobile"];
                this.columnArzyabiNSNA = base.Columns["ArzyabiNSNA"];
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
                this.columnOnvan = new global::System.Data.DataColumn("Onvan", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnOnvan);
                this.columnCodeP = new global::System.Data.DataColumn("CodeP", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnCodeP);
                this.columnBazdidKonande = new global::System.Data.DataColumn("BazdidKonande", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnBazdidKonande);
                this.columnDateB = new global::System.Data.DataColumn("DateB", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnDateB);
                this.columnKhadamat = new global::System.Data.DataColumn("Khadamat", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnKhadamat);
                this.columnManbaeMABKH = new global::System.Data.DataColumn("ManbaeMABKH", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnManbaeMABKH);
                this.columnMahaleVariz = new global::System.Data.DataColumn("MahaleVariz", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMahaleVariz);
                this.columnEstelamAMZ = new global::System.Data.DataColumn("EstelamAMZ", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnEstelamAMZ);
                this.columnPeshraftFiziki = new global::System.Data.DataColumn("PeshraftFiziki", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnPeshraftFiziki);
                this.columnMofad99 = new global::System.Data.DataColumn("Mofad99", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMofad99);
                this.columnFormha16 = new global::System.Data.DataColumn("Formha16", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnFormha16);
                this.columnSharhKh = new global::System.Data.DataColumn("SharhKh", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnSharhKh);
                this.columnMizanAvarez = new global::System.Data.DataColumn("MizanAvarez", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMizanAvarez);
                this.columnMizanTakhfif = new global::System.Data.DataColumn("MizanTakhfif", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMizanTakhfif);
                this.columnMizanVarizi = new global::System.Data.DataColumn("MizanVarizi", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMizanVarizi);
                this.columnMohasebeABKH = new global::System.Data.DataColumn("MohasebeABKH", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMohasebeABKH);
                this.columnNameFE = new global::System.Data.DataColumn("NameFE", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnNameFE);
                this.columnMobile = new global::System.Data.DataColumn("Mobile", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnMobile);
                this.columnArzyabiNSNA = new global::System.Data.DataColumn("ArzyabiNSNA", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnArzyabiNSNA);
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
                this.columnOnvan.MaxLength = 300;
                this.columnCodeP.MaxLength = 50;
                this.columnBazdidKonande.MaxLength = 50;
                this.columnDateB.MaxLength = 10;
                this.columnKhadamat.MaxLength = 50;
                this.columnManbaeMABKH.MaxLength = 50;
                this.columnMahaleVariz.MaxLength = 50;
                this.columnEstelamAMZ.MaxLength = 50;
                this.columnPeshraftFiziki.MaxLength = 4;
                this.columnMofad99.MaxLength = 50;
                this.columnFormha16.MaxLength = 50;
                this.columnSharhKh.MaxLength = 50;
                this.columnMizanAvarez.MaxLength = 50;
                this.columnMizanTakhfif.MaxLength = 4;
                this.columnMizanVarizi.MaxLength = 50;
                this.columnMohasebeABKH.MaxLength = 50;
                this.columnNameFE.MaxLength = 50;
                this.columnMobile.MaxLength = 50;
                this.columnArzyabiNSNA.MaxLength = 50;
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane8Row NewH_Table_Parvane8Row() {
                return ((H_Table_Parvane8Row)(this.NewRow()));
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                return new H_Table_Parvane8Row(builder);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(H_Table_Parvane8Row);
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                if ((this.fe != null)) {
                    this.fe(this, new H_Table_Parvane8RowChangeEvent(((H_Table_Parvane8Row)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.fd != null)) {
                    this.fd(this, new H_Table_Parvane8RowChangeEvent(((H_Table_Parvane8Row)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.fg != null)) {
                    this.fg(this, new H_Table_Parvane8RowChangeEvent(((H_Table_Parvane8Row)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.ff != null)) {
                    this.ff(this, new H_Table_Parvane8RowChangeEvent(((H_Table_Parvane8Row)(e.Row)), e.Action));
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void RemoveH_Table_Parvane8Row(H_Table_Parvane8Row row) {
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
                attribute2.FixedValue = "H_Table_Parvane8DataTable";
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
        public partial class H_Table_Parvane3DataTable : global::System.Data.TypedTableBase<H_Table_Parvane3Row> {
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane3DataTable() {
                this.TableName = "H_Table_Parvane3";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }

            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal H_Table_Parvane3DataTable(global::System.Data.DataTable table) {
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
            protected H_Table_Parvane3DataTable(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) : 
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
            public global::System.Data.DataColumn ChT31Column {
                get {
                    return this.columnChT31;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT32Column {
                get {
                    return this.columnChT32;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT33Column {
                get {
                    return this.columnChT33;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT34Column {
                get {
                    return this.columnChT34;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT35Column {
                get {
                    return this.columnChT35;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT36Column {
                get {
                    return this.columnChT36;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT37Column {
                get {
                    return this.columnChT37;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT38Column {
                get {
                    return this.columnChT38;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT39Column {
                get {
                    return this.columnChT39;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT310Column {
                get {
                    return this.columnChT310;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT311Column {
                get {
                    return this.columnChT311;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT312Column {
                get {
                    return this.columnChT312;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT313Column {
                get {
                    return this.columnChT313;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT314Column {
                get {
                    return this.columnChT314;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT315Column {
                get {
                    return this.columnChT315;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT316Column {
                get {
                    return this.columnChT316;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT317Column {
                get {
                    return this.columnChT317;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT318Column {
                get {
                    return this.columnChT318;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT319Column {
                get {
                    return this.columnChT319;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT320Column {
                get {
                    return this.columnChT320;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT321Column {
                get {
                    return this.columnChT321;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT322Column {
                get {
                    return this.columnChT322;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT323Column {
                get {
                    return this.columnChT323;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT324Column {
                get {
                    return this.columnChT324;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT325Column {
                get {
                    return this.columnChT325;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT326Column {
                get {
                    return this.columnChT326;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT327Column {
                get {
                    return this.columnChT327;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn ChT328Column {
                get {
                    return this.columnChT328;
                }
            }
        }
    }
}

#pragma warning restore 1591
