/*
 * Defines two strongly typed tables nested in the DataSetParvane data set, each handing out rows
 * of its own row type instead of plain DataRow objects. H_Table_Parvane6DataTable keeps one field
 * per column (54 in all), which InitVars fills by looking the columns up by name after the table
 * is rebuilt from serialized data or copied by Clone. Rows enter it either as ready row objects or
 * as 54 positional values that are written into a fresh row and then appended.
 * H_Table_Parvane5DataTable creates its own row type, wraps base row notifications with the typed
 * row, and supplies an XML schema type for the table that also registers the data set's schema in
 * the caller's schema set. Warning 1591, about public members without XML documentation, is turned
 * off here and turned back on after the namespace.
 */
#pragma warning disable 1591

namespace Bravara {
    
    
    /// <summary>
    ///Represents a strongly typed in-memory cache of data.
    ///</summary>
    public partial class DataSetParvane : global::System.Data.DataSet {
        /// <summary>
        ///Represents the strongly named DataTable class.
        ///</summary>
        public partial class H_Table_Parvane5DataTable : global::System.Data.TypedTableBase<H_Table_Parvane5Row> {
            
            /// <summary>
            /// Called by the base DataTable whenever it needs a new row object, for example from
            /// NewRow or while loading data, so every row this table holds is an
            /// H_Table_Parvane5Row; the casts in the notification overrides below rely on that.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) {
                // The builder is supplied by the base table and can't be created by callers, so
                // rows of this type can only come from the table itself.
                return new H_Table_Parvane5Row(builder);
            }
            
            /// <summary>
            /// Tells the base table which row class it manages; it uses this type, for instance,
            /// when it builds arrays of rows.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Type GetRowType() {
                return typeof(H_Table_Parvane5Row);
            }
            
            /// <summary>
            /// Runs the standard notification first, so listeners on the base RowChanged event hear
            /// about the change before the typed notification goes out.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanged(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanged(e);
                // Checked first because the field stays null until something is assigned to it,
                // and calling a null delegate would throw.
                if ((this.ew != null)) {
                    // The row is cast to the typed row class and sent together with the original
                    // DataRowAction, so a receiver can still tell an add from a change, commit or
                    // rollback.
                    this.ew(this, new H_Table_Parvane5RowChangeEvent(((H_Table_Parvane5Row)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Fires before a change is applied. Any exception thrown here, by base handlers or the
            /// typed one, stops the pending change.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowChanging(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowChanging(e);
                if ((this.ev != null)) {
                    // Same wrapping as in OnRowChanged: the row, cast to the typed class, is
                    // paired with the action that is about to happen.
                    this.ev(this, new H_Table_Parvane5RowChangeEvent(((H_Table_Parvane5Row)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Fires after a row has been deleted, so the row passed on is in the Deleted state and
            /// reading its current values would throw.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleted(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleted(e);
                if ((this.ey != null)) {
                    this.ey(this, new H_Table_Parvane5RowChangeEvent(((H_Table_Parvane5Row)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Fires before the deletion takes effect, while the row's values can still be read.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override void OnRowDeleting(global::System.Data.DataRowChangeEventArgs e) {
                base.OnRowDeleting(e);
                if ((this.ex != null)) {
                    this.ex(this, new H_Table_Parvane5RowChangeEvent(((H_Table_Parvane5Row)(e.Row)), e.Action));
                }
            }
            
            /// <summary>
            /// Takes the row out of the Rows collection instead of marking it deleted, so a later
            /// adapter update will not see a deletion to send for it.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void RemoveH_Table_Parvane5Row(H_Table_Parvane5Row row) {
                this.Rows.Remove(row);
            }
            
            /// <summary>
            /// Describes this table to XML schema consumers as an open complex type: any XSD
            /// content, then a diffgram section, plus fixed attributes naming the data set's
            /// namespace and the table type. As a side effect it makes sure the data set's own
            /// schema is in xs, adding it unless a matching copy is already there.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public static global::System.Xml.Schema.XmlSchemaComplexType GetTypedTableSchema(global::System.Xml.Schema.XmlSchemaSet xs) {
                global::System.Xml.Schema.XmlSchemaComplexType type = new global::System.Xml.Schema.XmlSchemaComplexType();
                global::System.Xml.Schema.XmlSchemaSequence sequence = new global::System.Xml.Schema.XmlSchemaSequence();
                // A throwaway data set, created only to read its Namespace and its serializable
                // schema.
                DataSetParvane ds = new DataSetParvane();
                // First slot: zero or more elements from the XML Schema namespace, meaning an
                // inline schema may come before the data or may be left out.
                global::System.Xml.Schema.XmlSchemaAny any1 = new global::System.Xml.Schema.XmlSchemaAny();
                any1.Namespace = "http://www.w3.org/2001/XMLSchema";
                any1.MinOccurs = new decimal(0);
                // decimal.MaxValue stands for an unbounded maxOccurs in the schema object model.
                any1.MaxOccurs = decimal.MaxValue;
                // Lax processing validates the content only where a matching declaration is known
                // and lets everything else through.
                any1.ProcessContents = global::System.Xml.Schema.XmlSchemaContentProcessing.Lax;
                sequence.Items.Add(any1);
                // Second slot: at least one element from the diffgram namespace, the form in which
                // DataSet writes rows along with their change state.
                global::System.Xml.Schema.XmlSchemaAny any2 = new global::System.Xml.Schema.XmlSchemaAny();
                any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1";
                // MaxOccurs isn't set on this item, so it keeps its default of 1, making the
                // diffgram required exactly once.
                any2.MinOccurs = new decimal(1);
                any2.ProcessContents = global::System.Xml.Schema.XmlSchemaContentProcessing.Lax;
                sequence.Items.Add(any2);
                global::System.Xml.Schema.XmlSchemaAttribute attribute1 = new global::System.Xml.Schema.XmlSchemaAttribute();
                attribute1.Name = "namespace";
                // FixedValue forces any instance to carry exactly this namespace, so XML produced
                // for another data set layout does not validate against the type.
                attribute1.FixedValue = ds.Namespace;
                type.Attributes.Add(attribute1);
                global::System.Xml.Schema.XmlSchemaAttribute attribute2 = new global::System.Xml.Schema.XmlSchemaAttribute();
                attribute2.Name = "tableTypeName";
                attribute2.FixedValue = "H_Table_Parvane5DataTable";
                type.Attributes.Add(attribute2);
                type.Particle = sequence;
                // The schema of the whole data set. Its target namespace is what decides whether a
                // copy is already registered in xs.
                global::System.Xml.Schema.XmlSchema dsSchema = ds.GetSchemaSerializable();
                // Only when xs already holds schemas for this namespace is a byte comparison
                // needed; otherwise control skips straight to adding dsSchema.
                if (xs.Contains(dsSchema.TargetNamespace)) {
                    // Both schemas are written to memory so they can be compared as bytes; s1
                    // holds the data set schema and s2 is reused for each candidate.
                    global::System.IO.MemoryStream s1 = new global::System.IO.MemoryStream();
                    global::System.IO.MemoryStream s2 = new global::System.IO.MemoryStream();
                    try {
                        global::System.Xml.Schema.XmlSchema schema = null;
                        dsSchema.Write(s1);
                        // Walks every schema xs holds for the same target namespace, since more
                        // than one may be registered under it.
                        for (global::System.Collections.IEnumerator schemas = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator(); schemas.MoveNext(); ) {
                            schema = ((global::System.Xml.Schema.XmlSchema)(schemas.Current));
                            // Truncates s2 so that text left over from the previous candidate
                            // can't stay on after the new one.
                            s2.SetLength(0);
                            schema.Write(s2);
                            // Schemas of different byte length are skipped at once; only those of
                            // equal length are compared byte by byte.
                            if ((s1.Length == s2.Length)) {
                                // Both streams are rewound because writing left their positions at
                                // the end.
                                s1.Position = 0;
                                s2.Position = 0;
                                // The loop body is empty. The condition itself reads one byte from
                                // each stream and keeps going while they agree and s1 has bytes
                                // left.
                                for (; ((s1.Position != s1.Length) 
                                            && (s1.ReadByte() == s2.ReadByte())); ) {
                                    ;
                                }
                                // If the read position reached the end of s1, the candidate is
                                // taken as a match and the type is returned without adding
                                // dsSchema a second time.
                                if ((s1.Position == s1.Length)) {
                                    return type;
                                }
                            }
                        }
                    }
                    finally {
                        // Runs on both the early return and the normal end of the loop, so the
                        // memory streams are closed on every path out of the try block.
                        if ((s1 != null)) {
                            s1.Close();
                        }
                        if ((s2 != null)) {
                            s2.Close();
                        }
                    }
                }
                // Reached when no registered schema matched, or when the namespace was absent; the
                // data set schema is added so the type's content can be resolved.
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
        public partial class H_Table_Parvane6DataTable : global::System.Data.TypedTableBase<H_Table_Parvane6Row> {
            
            /// <summary>
            /// Column fields are filled by InitVars through name lookups. A field can stay null if
            /// the table has no column of that name, and then the matching ...Column property also
            /// returns null.
            /// </summary>
            private global::System.Data.DataColumn columnId;
            
            private global::System.Data.DataColumn columncode_a;
            
            private global::System.Data.DataColumn columncode_sh;
            
            private global::System.Data.DataColumn columncode_b;
            
            private global::System.Data.DataColumn columncode_da;
            
            private global::System.Data.DataColumn columncode_dy;
            
            private global::System.Data.DataColumn columnTTTTTT1;
            
            private global::System.Data.DataColumn columnTTTTTT2;
            
            private global::System.Data.DataColumn columnTTTTTT3;
            
            private global::System.Data.DataColumn columnTTTTTT4;
            
            private global::System.Data.DataColumn columnTTTTTT5;
            
            private global::System.Data.DataColumn columnTTTTTT6;
            
            private global::System.Data.DataColumn columnTTTTTT7;
            
            private global::System.Data.DataColumn columnTTTTTT8;
            
            private global::System.Data.DataColumn columnTTTTTT9;
            
            private global::System.Data.DataColumn columnTTTTTT10;
            
            private global::System.Data.DataColumn columnTTTTTT11;
            
            private global::System.Data.DataColumn columnTTTTTT12;
            
            private global::System.Data.DataColumn columnTTTTTT13;
            
            private global::System.Data.DataColumn columnTTTTTT14;
            
            private global::System.Data.DataColumn columnTTTTTT15;
            
            private global::System.Data.DataColumn columnTTTTTT16;
            
            private global::System.Data.DataColumn columnTTTTTT17;
            
            private global::System.Data.DataColumn columnTTTTTT18;
            
            private global::System.Data.DataColumn columnTTTTTT19;
            
            private global::System.Data.DataColumn columnTTTTTT20;
            
            private global::System.Data.DataColumn columnTTTTTT21;
            
            private global::System.Data.DataColumn columnTTTTTT22;
            
            private global::System.Data.DataColumn columnTTTTTT23;
            
            private global::System.Data.DataColumn columnTTTTTT24;
            
            private global::System.Data.DataColumn columnTTTTTT25;
            
            private global::System.Data.DataColumn columnTTTTTT26;
            
            private global::System.Data.DataColumn columnTTTTTT27;
            
            private global::System.Data.DataColumn columnTTTTTT28;
            
            private global::System.Data.DataColumn columnTTTTTT29;
            
            private global::System.Data.DataColumn columnTTTTTT30;
            
            private global::System.Data.DataColumn columnTTTTTT31;
            
            private global::System.Data.DataColumn columnTTTTTT32;
            
            private global::System.Data.DataColumn columnTTTTTT33;
            
            private global::System.Data.DataColumn columnTTTTTT34;
            
            private global::System.Data.DataColumn columnTTTTTT35;
            
            private global::System.Data.DataColumn columnTTTTTT36;
            
            private global::System.Data.DataColumn columnTTTTTT37;
            
            private global::System.Data.DataColumn columnTTTTTT38;
            
            private global::System.Data.DataColumn columnTTTTTT39;
            
            private global::System.Data.DataColumn columnTTTTTT40;
            
            private global::System.Data.DataColumn columnTTTTTT41;
            
            private global::System.Data.DataColumn columnTTTTTT42;
            
            private global::System.Data.DataColumn columnTTTTTT43;
            
            private global::System.Data.DataColumn columnTTTTTT44;
            
            private global::System.Data.DataColumn columnTTTTTT45;
            
            /// <summary>
            /// The last three columns. In the positional AddH_Table_Parvane6Row overload they take
            /// bool values, while every code_ and TTTTTT column there takes a string.
            /// </summary>
            private global::System.Data.DataColumn columnErsal;
            
            private global::System.Data.DataColumn columnErsal2;
            
            private global::System.Data.DataColumn columnErsal3;
            
            /// <summary>
            /// Backing delegates for the four public events below. They stay null until a handler
            /// is attached, and the add and remove accessors change only these fields.
            /// </summary>
            private H_Table_Parvane6RowChangeEventHandler H_Table_Parvane6RowChangingEvent;
            
            private H_Table_Parvane6RowChangeEventHandler H_Table_Parvane6RowChangedEvent;
            
            private H_Table_Parvane6RowChangeEventHandler H_Table_Parvane6RowDeletingEvent;
            
            private H_Table_Parvane6RowChangeEventHandler H_Table_Parvane6RowDeletedEvent;
            
            /// <summary>
            /// Builds an empty table with its default name. InitClass runs between BeginInit and
            /// EndInit, so the table defers its initialization work until EndInit.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane6DataTable() {
                this.TableName = "H_Table_Parvane6";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            
            /// <summary>
            /// Copies the settings of an existing table without its columns or rows. The table must
            /// belong to a DataSet, because its case sensitivity, locale and namespace are read
            /// from that set; a table with no DataSet makes this constructor throw a
            /// NullReferenceException.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal H_Table_Parvane6DataTable(global::System.Data.DataTable table) {
                this.TableName = table.TableName;
                // Case sensitivity, locale and namespace are copied only when they differ from the
                // data set's, so in every other case the new table goes on inheriting the data
                // set's values.
                if ((table.CaseSensitive != table.DataSet.CaseSensitive)) {
                    this.CaseSensitive = table.CaseSensitive;
                }
                // Locales are compared by their names as strings, so two CultureInfo objects for
                // the same culture count as equal.
                if ((table.Locale.ToString() != table.DataSet.Locale.ToString())) {
                    this.Locale = table.Locale;
                }
                if ((table.Namespace != table.DataSet.Namespace)) {
                    this.Namespace = table.Namespace;
                }
                // Prefix and MinimumCapacity are copied every time, with no comparison against the
                // data set.
                this.Prefix = table.Prefix;
                this.MinimumCapacity = table.MinimumCapacity;
            }
            
            /// <summary>
            /// Used when the table is rebuilt from serialized data. The base constructor restores
            /// the columns and rows, and InitVars then points the column fields at the restored
            /// columns.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected H_Table_Parvane6DataTable(global::System.Runtime.Serialization.SerializationInfo info, global::System.Runtime.Serialization.StreamingContext context) : 
                    base(info, context) {
                this.InitVars();
            }
            
            /// <summary>
            /// The ...Column properties hand out the cached DataColumn objects, so callers can use
            /// them in expressions, row indexers or bindings without looking a column up by name.
            /// </summary>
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
            public global::System.Data.DataColumn TTTTTT1Column {
                get {
                    return this.columnTTTTTT1;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT2Column {
                get {
                    return this.columnTTTTTT2;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT3Column {
                get {
                    return this.columnTTTTTT3;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT4Column {
                get {
                    return this.columnTTTTTT4;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT5Column {
                get {
                    return this.columnTTTTTT5;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT6Column {
                get {
                    return this.columnTTTTTT6;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT7Column {
                get {
                    return this.columnTTTTTT7;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT8Column {
                get {
                    return this.columnTTTTTT8;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT9Column {
                get {
                    return this.columnTTTTTT9;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT10Column {
                get {
                    return this.columnTTTTTT10;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT11Column {
                get {
                    return this.columnTTTTTT11;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT12Column {
                get {
                    return this.columnTTTTTT12;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT13Column {
                get {
                    return this.columnTTTTTT13;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT14Column {
                get {
                    return this.columnTTTTTT14;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT15Column {
                get {
                    return this.columnTTTTTT15;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT16Column {
                get {
                    return this.columnTTTTTT16;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT17Column {
                get {
                    return this.columnTTTTTT17;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT18Column {
                get {
                    return this.columnTTTTTT18;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT19Column {
                get {
                    return this.columnTTTTTT19;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT20Column {
                get {
                    return this.columnTTTTTT20;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT21Column {
                get {
                    return this.columnTTTTTT21;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT22Column {
                get {
                    return this.columnTTTTTT22;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT23Column {
                get {
                    return this.columnTTTTTT23;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT24Column {
                get {
                    return this.columnTTTTTT24;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT25Column {
                get {
                    return this.columnTTTTTT25;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT26Column {
                get {
                    return this.columnTTTTTT26;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT27Column {
                get {
                    return this.columnTTTTTT27;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT28Column {
                get {
                    return this.columnTTTTTT28;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT29Column {
                get {
                    return this.columnTTTTTT29;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT30Column {
                get {
                    return this.columnTTTTTT30;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT31Column {
                get {
                    return this.columnTTTTTT31;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT32Column {
                get {
                    return this.columnTTTTTT32;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT33Column {
                get {
                    return this.columnTTTTTT33;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT34Column {
                get {
                    return this.columnTTTTTT34;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT35Column {
                get {
                    return this.columnTTTTTT35;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT36Column {
                get {
                    return this.columnTTTTTT36;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT37Column {
                get {
                    return this.columnTTTTTT37;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT38Column {
                get {
                    return this.columnTTTTTT38;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT39Column {
                get {
                    return this.columnTTTTTT39;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT40Column {
                get {
                    return this.columnTTTTTT40;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT41Column {
                get {
                    return this.columnTTTTTT41;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT42Column {
                get {
                    return this.columnTTTTTT42;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT43Column {
                get {
                    return this.columnTTTTTT43;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT44Column {
                get {
                    return this.columnTTTTTT44;
                }
            }
            
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public global::System.Data.DataColumn TTTTTT45Column {
                get {
                    return this.columnTTTTTT45;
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
            public global::System.Data.DataColumn Ersal3Column {
                get {
                    return this.columnErsal3;
                }
            }
            
            /// <summary>
            /// The same number as Rows.Count, including rows marked deleted that have not been
            /// accepted yet. Browsable(false) keeps it out of designer property grids.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            [global::System.ComponentModel.Browsable(false)]
            public int Count {
                get {
                    return this.Rows.Count;
                }
            }
            
            /// <summary>
            /// Casts the base row at that position to the typed row; an index outside 0 to Count -
            /// 1 makes Rows throw.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane6Row this[int index] {
                get {
                    return ((H_Table_Parvane6Row)(this.Rows[index]));
                }
            }
            
            /// <summary>
            /// The add and remove accessors are marked Synchronized, so each one runs under a lock
            /// on this table object and concurrent subscriptions can't lose a handler.
            /// </summary>
            public event H_Table_Parvane6RowChangeEventHandler H_Table_Parvane6RowChanging {
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.H_Table_Parvane6RowChangingEvent += value;
                }
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.H_Table_Parvane6RowChangingEvent -= value;
                }
            }
            
            public event H_Table_Parvane6RowChangeEventHandler H_Table_Parvane6RowChanged {
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.H_Table_Parvane6RowChangedEvent += value;
                }
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.H_Table_Parvane6RowChangedEvent -= value;
                }
            }
            
            public event H_Table_Parvane6RowChangeEventHandler H_Table_Parvane6RowDeleting {
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.H_Table_Parvane6RowDeletingEvent += value;
                }
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.H_Table_Parvane6RowDeletingEvent -= value;
                }
            }
            
            public event H_Table_Parvane6RowChangeEventHandler H_Table_Parvane6RowDeleted {
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                add {
                    this.H_Table_Parvane6RowDeletedEvent += value;
                }
                [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
                remove {
                    this.H_Table_Parvane6RowDeletedEvent -= value;
                }
            }
            
            /// <summary>
            /// The row must come from this table, for example through NewRow; a row that belongs to
            /// another table, or that is already in the collection, makes Rows.Add throw.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public void AddH_Table_Parvane6Row(H_Table_Parvane6Row row) {
                this.Rows.Add(row);
            }
            
            /// <summary>
            /// Builds and appends a row in a single call. The 54 parameters follow column order:
            /// Id, the five code_ values, TTTTTT1 to TTTTTT45, then the three Ersal flags.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public H_Table_Parvane6Row AddH_Table_Parvane6Row(decimal Id, string code_a, string code_sh, string code_b, string code_da, string code_dy, string TTTTTT1, string TTTTTT2, string TTTTTT3, string TTTTTT4, string TTTTTT5, string TTTTTT6, string TTTTTT7, string TTTTTT8, string TTTTTT9, string TTTTTT10, string TTTTTT11, string TTTTTT12, string TTTTTT13, string TTTTTT14, string TTTTTT15, string TTTTTT16, string TTTTTT17, string TTTTTT18, string TTTTTT19, string TTTTTT20, string TTTTTT21, string TTTTTT22, string TTTTTT23, string TTTTTT24, string TTTTTT25, string TTTTTT26, string TTTTTT27, string TTTTTT28, string TTTTTT29, string TTTTTT30, string TTTTTT31, string TTTTTT32, string TTTTTT33, string TTTTTT34, string TTTTTT35, string TTTTTT36, string TTTTTT37, string TTTTTT38, string TTTTTT39, string TTTTTT40, string TTTTTT41, string TTTTTT42, string TTTTTT43, string TTTTTT44, string TTTTTT45, bool Ersal, bool Ersal2, bool Ersal3) {
                // NewRow yields a detached row with this table's schema and column defaults; it
                // only becomes part of the table at Rows.Add below.
                H_Table_Parvane6Row rowH_Table_Parvane6Row = ((H_Table_Parvane6Row)(this.NewRow()));
                // ItemArray assigns by position, so element i lands in column i. If the order here
                // differed from the order of the table's columns, values would go into the wrong
                // columns or fail type conversion.
                object[] columnValuesArray = new object[] {
                        Id,
                        code_a,
                        code_sh,
                        code_b,
                        code_da,
                        code_dy,
                        TTTTTT1,
                        TTTTTT2,
                        TTTTTT3,
                        TTTTTT4,
                        TTTTTT5,
                        TTTTTT6,
                        TTTTTT7,
                        TTTTTT8,
                        TTTTTT9,
                        TTTTTT10,
                        TTTTTT11,
                        TTTTTT12,
                        TTTTTT13,
                        TTTTTT14,
                        TTTTTT15,
                        TTTTTT16,
                        TTTTTT17,
                        TTTTTT18,
                        TTTTTT19,
                        TTTTTT20,
                        TTTTTT21,
                        TTTTTT22,
                        TTTTTT23,
                        TTTTTT24,
                        TTTTTT25,
                        TTTTTT26,
                        TTTTTT27,
                        TTTTTT28,
                        TTTTTT29,
                        TTTTTT30,
                        TTTTTT31,
                        TTTTTT32,
                        TTTTTT33,
                        TTTTTT34,
                        TTTTTT35,
                        TTTTTT36,
                        TTTTTT37,
                        TTTTTT38,
                        TTTTTT39,
                        TTTTTT40,
                        TTTTTT41,
                        TTTTTT42,
                        TTTTTT43,
                        TTTTTT44,
                        TTTTTT45,
                        Ersal,
                        Ersal2,
                        Ersal3};
                // Setting ItemArray writes all 54 values at once. Null entries in the string
                // parameters are stored as they are, with no conversion to DBNull.
                rowH_Table_Parvane6Row.ItemArray = columnValuesArray;
                // Adding the row runs the table's checks, such as unique and not-null constraints,
                // so a clashing Id or a missing required value makes this call throw and the row
                // is not added.
                this.Rows.Add(rowH_Table_Parvane6Row);
                return rowH_Table_Parvane6Row;
            }
            
            /// <summary>
            /// base.Clone creates the copy through CreateInstance, which is why the cast to
            /// H_Table_Parvane6DataTable holds.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            public override global::System.Data.DataTable Clone() {
                H_Table_Parvane6DataTable cln = ((H_Table_Parvane6DataTable)(base.Clone()));
                // Points the copy's column fields at the copy's own columns, so its ...Column
                // properties don't return columns owned by another table.
                cln.InitVars();
                return cln;
            }
            
            /// <summary>
            /// Lets base methods such as Clone and Copy produce this derived type rather than a
            /// plain DataTable.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            protected override global::System.Data.DataTable CreateInstance() {
                return new H_Table_Parvane6DataTable();
            }
            
            /// <summary>
            /// Binds each column field to the column of the same name in the table's Columns
            /// collection. It has to run again whenever the columns are recreated, as after
            /// deserialization or Clone, or the fields would keep pointing at stale or missing
            /// columns.
            /// </summary>
            [global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
            internal void InitVars() {
                // Columns are looked up by name rather than position, so renaming a column in the
                // table's definition without renaming it here leaves the matching field null.
                this.columnId = base.Columns["Id"];
                this.columncode_a = base.Columns["code_a"];
                this.columncode_sh = base.Columns["code_sh"];
                this.columncode_b = base.Columns["code_b"];
                this.columncode_da = base.Columns["code_da"];
                this.columncode_dy = base.Columns["code_dy"];
                this.columnTTTTTT1 = base.Columns["TTTTTT1"];
                this.columnTTTTTT2 = base.Columns["TTTTTT2"];
                this.columnTTTTTT3 = base.Columns["TTTTTT3"];
                this.columnTTTTTT4 = base.Columns["TTTTTT4"];
                this.columnTTTTTT5 = base.Columns["TTTTTT5"];
                this.columnTTTTTT6 = base.Columns["TTTTTT6"];
                this.columnTTTTTT7 = base.Columns["TTTTTT7"];
                this.columnTTTTTT8 = base.Columns["TTTTTT8"];
                this.columnTTTTTT9 = base.Columns["TTTTTT9"];
                this.columnTTTTTT10 = base.Columns["TTTTTT10"];
                this.columnTTTTTT11 = base.Columns["TTTTTT11"];
                this.columnTTTTTT12 = base.Columns["TTTTTT12"];
                this.columnTTTTTT13 = base.Columns["TTTTTT13"];
                this.columnTTTTTT14 = base.Columns["TTTTTT14"];
                this.columnTTTTTT15 = base.Columns["TTTTTT15"];
                this.columnTTTTTT16 = base.Columns["TTTTTT16"];
                this.columnTTTTTT17 = base.Columns["TTTTTT17"];
                this.columnTTTTTT18 = base.Columns["TTTTTT18"];
                this.columnTTTTTT19 = base.Columns["TTTTTT19"];
                this.columnTTTTTT20 = base.Columns["TTTTTT20"];
                this.columnTTTTTT21 = base.Columns["TTTTTT21"];
                this.columnTTTTTT22 = base.Columns["TTTTTT22"];
                this.columnTTTTTT23 = base.Columns["TTTTTT23"];
                this.columnTTTTTT24 = base.Columns["TTTTTT24"];
                this.columnTTTTTT25 = base.Columns["TTTTTT25"];
                this.columnTTTTTT26 = base.Columns["TTTTTT26"];
                this.columnTTTTTT27 = base.Columns["TTTTTT27"];
                this.columnTTTTTT28 = base.Columns["TTTTTT28"];
                this.columnTTTTTT29 = base.Columns["TTTTTT29"];
                this.columnTTTTTT30 = base.Columns["TTTTTT30"];
                this.columnTTTTTT31 = base.Columns["TTTTTT31"];
                this.columnTTTTTT32 = base.Columns["TTTTTT32"];
                this.columnTTTTTT33 = base.Columns["TTTTTT33"];
                this.columnTTTTTT34 = base.Columns["TTTTTT34"];
                this.columnTTTTTT35 = base.Columns["TTTTTT35"];
                this.columnTTTTTT36 = base.Columns["TTTTTT36"];
                this.columnTTTTTT37 = base.Columns["TTTTTT37"];
                this.columnTTTTTT38 = base.Columns["TTTTTT38"];
                this.columnTTTTTT39 = base.Columns["TTTTTT39"];
                this.columnTTTTTT40 = base.Columns["TTTTTT40"];
                this.columnTTTTTT41 = base.Columns["TTTTTT41"];
                this.columnTTTTTT42 = base.Columns["TTTTTT42"];
                this.columnTTTTTT43 = base.Columns["TTTTTT43"];
                this.columnTTTTTT44 = base.Columns["TTTTTT44"];
                this.columnTTTTTT45 = base.Columns["TTTTTT45"];
                this.columnErsal = base.Columns["Ersal"];
                this.columnErsal2 = base.Columns["Ersal2"];
                this.columnErsal3 = base.Columns["Ersal3"];
            }
        }
    }
}

#pragma warning restore 1591
