// Members of the typed DataSet DataSetParvane that no piece holds: the DataSet's constructor and
// tables, and the columns, constructors and row plumbing of its DataTable classes, as the row
// classes and the other pieces use them.
namespace Bravara {

    public partial class DataSetParvane {

        /// <summary>
        /// Builds an empty dataset of fifteen tables, one instance of each typed table class. The
        /// order of the adds becomes each table's position in Tables: index 0 is the
        /// H_Table_Parvane table, 1 to 7 are H_Table_Parvane2 to H_Table_Parvane8, 8 to 13 are the
        /// six amzakonadegan tables, and 14 is Table_ImageBarcode. Each table's name comes from its
        /// own constructor, and a dataset refuses two tables with the same name. So every class
        /// here must set a distinct TableName, or this constructor throws DuplicateNameException.
        /// </summary>
        public DataSetParvane() {
            // The dataset's own name. WriteXml and GetXml use it as the root element; it has no
            // effect on the tables, their columns or their rows.
            this.DataSetName = "DataSetParvane";
            // base.Tables is the DataSet's own table collection. Adding a table also makes this
            // dataset its owner, so the same table object cannot be added to a second dataset
            // without first being removed from this one; trying throws ArgumentException.
            base.Tables.Add(new H_Table_ParvaneDataTable());
            base.Tables.Add(new H_Table_Parvane2DataTable());
            base.Tables.Add(new H_Table_Parvane3DataTable());
            // H_Table_Parvane4 lands at Tables[3]. Each numbered Parvane table sits one place
            // below its number, from H_Table_Parvane2 at 1 to H_Table_Parvane8 at 7, so code that
            // indexes Tables by number depends on this exact order of adds.
            base.Tables.Add(new H_Table_Parvane4DataTable());
            base.Tables.Add(new H_Table_Parvane5DataTable());
            base.Tables.Add(new H_Table_Parvane6DataTable());
            base.Tables.Add(new H_Table_Parvane7DataTable());
            base.Tables.Add(new H_Table_Parvane8DataTable());
            // The six amzakonadegan tables at indexes 8 to 13 share one column layout, as their
            // InitClass methods below show. Code that reads them by column name can therefore
            // treat any of them alike.
            base.Tables.Add(new amzakonadeganDehyarDataTable());
            base.Tables.Add(new amzakonadeganMaliDataTable());
            base.Tables.Add(new amzakonadeganMemariDataTable());
            // amzakonadeganNazer is Tables[11] and amzakonadeganNazer1 is Tables[12]. Their names
            // differ only by the trailing 1, so a lookup by name must spell the one it wants
            // exactly.
            base.Tables.Add(new amzakonadeganNazerDataTable());
            base.Tables.Add(new amzakonadeganNazer1DataTable());
            base.Tables.Add(new amzakonadeganTraraheSazeDataTable());
            // Added last, so it is Tables[14]; Tables["Table_ImageBarcode"] reaches the same
            // object by the name its constructor sets.
            base.Tables.Add(new Table_ImageBarcodeDataTable());
        }

        public partial class H_Table_Parvane2DataTable {
            /// <summary>
            /// H_Table_Parvane2's columns follow one pattern: a private field holding the
            /// DataColumn and a public read-only property returning it. The property hands out
            /// whatever the field holds at that moment and returns null until the field is
            /// assigned. Code that uses IdColumn to index a row, as in row[table.IdColumn],
            /// therefore depends on the column set-up that the constructor below starts through
            /// InitClass.
            /// </summary>
            private global::System.Data.DataColumn columnId;
            public global::System.Data.DataColumn IdColumn { get { return this.columnId; } }
            private global::System.Data.DataColumn columncode_a;
            public global::System.Data.DataColumn code_aColumn { get { return this.columncode_a; } }
            private global::System.Data.DataColumn columncode_sh;
            public global::System.Data.DataColumn code_shColumn { get { return this.columncode_sh; } }
            private global::System.Data.DataColumn columncode_b;
            public global::System.Data.DataColumn code_bColumn { get { return this.columncode_b; } }
            private global::System.Data.DataColumn columncode_da;
            public global::System.Data.DataColumn code_daColumn { get { return this.columncode_da; } }
            private global::System.Data.DataColumn columncode_dy;
            public global::System.Data.DataColumn code_dyColumn { get { return this.columncode_dy; } }
            /// <summary>
            /// ChT21 to ChT25 are five separate columns, each with its own field and property. No
            /// collection groups them, so a loop over these values must name each property in turn.
            /// </summary>
            private global::System.Data.DataColumn columnChT21;
            public global::System.Data.DataColumn ChT21Column { get { return this.columnChT21; } }
            private global::System.Data.DataColumn columnChT22;
            public global::System.Data.DataColumn ChT22Column { get { return this.columnChT22; } }
            private global::System.Data.DataColumn columnChT23;
            public global::System.Data.DataColumn ChT23Column { get { return this.columnChT23; } }
            private global::System.Data.DataColumn columnChT24;
            public global::System.Data.DataColumn ChT24Column { get { return this.columnChT24; } }
            private global::System.Data.DataColumn columnChT25;
            public global::System.Data.DataColumn ChT25Column { get { return this.columnChT25; } }
            /// <summary>
            /// TT1Column to TT20Column are the twenty TT columns that have a property. From TT21
            /// on, only the private field exists.
            /// </summary>
            private global::System.Data.DataColumn columnTT1;
            public global::System.Data.DataColumn TT1Column { get { return this.columnTT1; } }
            private global::System.Data.DataColumn columnTT2;
            public global::System.Data.DataColumn TT2Column { get { return this.columnTT2; } }
            private global::System.Data.DataColumn columnTT3;
            public global::System.Data.DataColumn TT3Column { get { return this.columnTT3; } }
            private global::System.Data.DataColumn columnTT4;
            public global::System.Data.DataColumn TT4Column { get { return this.columnTT4; } }
            private global::System.Data.DataColumn columnTT5;
            public global::System.Data.DataColumn TT5Column { get { return this.columnTT5; } }
            private global::System.Data.DataColumn columnTT6;
            public global::System.Data.DataColumn TT6Column { get { return this.columnTT6; } }
            private global::System.Data.DataColumn columnTT7;
            public global::System.Data.DataColumn TT7Column { get { return this.columnTT7; } }
            private global::System.Data.DataColumn columnTT8;
            public global::System.Data.DataColumn TT8Column { get { return this.columnTT8; } }
            private global::System.Data.DataColumn columnTT9;
            public global::System.Data.DataColumn TT9Column { get { return this.columnTT9; } }
            private global::System.Data.DataColumn columnTT10;
            public global::System.Data.DataColumn TT10Column { get { return this.columnTT10; } }
            private global::System.Data.DataColumn columnTT11;
            public global::System.Data.DataColumn TT11Column { get { return this.columnTT11; } }
            private global::System.Data.DataColumn columnTT12;
            public global::System.Data.DataColumn TT12Column { get { return this.columnTT12; } }
            private global::System.Data.DataColumn columnTT13;
            public global::System.Data.DataColumn TT13Column { get { return this.columnTT13; } }
            private global::System.Data.DataColumn columnTT14;
            public global::System.Data.DataColumn TT14Column { get { return this.columnTT14; } }
            private global::System.Data.DataColumn columnTT15;
            public global::System.Data.DataColumn TT15Column { get { return this.columnTT15; } }
            private global::System.Data.DataColumn columnTT16;
            public global::System.Data.DataColumn TT16Column { get { return this.columnTT16; } }
            private global::System.Data.DataColumn columnTT17;
            public global::System.Data.DataColumn TT17Column { get { return this.columnTT17; } }
            private global::System.Data.DataColumn columnTT18;
            public global::System.Data.DataColumn TT18Column { get { return this.columnTT18; } }
            private global::System.Data.DataColumn columnTT19;
            public global::System.Data.DataColumn TT19Column { get { return this.columnTT19; } }
            private global::System.Data.DataColumn columnTT20;
            public global::System.Data.DataColumn TT20Column { get { return this.columnTT20; } }
            /// <summary>
            /// The fields from columnTT21 to columnTT55, along with Im, Im2, Sharh_Bar and
            /// Sharh_Kaf, have no public property. Code outside this class can reach those columns
            /// only through the Columns collection, by name or position, never through a typed
            /// accessor.
            /// </summary>
            private global::System.Data.DataColumn columnTT21;
            private global::System.Data.DataColumn columnTT22;
            private global::System.Data.DataColumn columnTT23;
            private global::System.Data.DataColumn columnTT24;
            private global::System.Data.DataColumn columnIm;
            private global::System.Data.DataColumn columnIm2;
            private global::System.Data.DataColumn columnTT25;
            private global::System.Data.DataColumn columnTT26;
            private global::System.Data.DataColumn columnTT27;
            private global::System.Data.DataColumn columnTT28;
            private global::System.Data.DataColumn columnTT29;
            private global::System.Data.DataColumn columnTT30;
            private global::System.Data.DataColumn columnTT31;
            private global::System.Data.DataColumn columnTT32;
            private global::System.Data.DataColumn columnSharh_Bar;
            private global::System.Data.DataColumn columnSharh_Kaf;
            private global::System.Data.DataColumn columnTT33;
            private global::System.Data.DataColumn columnTT34;
            private global::System.Data.DataColumn columnTT35;
            private global::System.Data.DataColumn columnTT36;
            private global::System.Data.DataColumn columnTT37;
            private global::System.Data.DataColumn columnTT38;
            private global::System.Data.DataColumn columnTT39;
            private global::System.Data.DataColumn columnTT40;
            private global::System.Data.DataColumn columnTT41;
            private global::System.Data.DataColumn columnTT42;
            private global::System.Data.DataColumn columnTT43;
            private global::System.Data.DataColumn columnTT44;
            private global::System.Data.DataColumn columnTT45;
            private global::System.Data.DataColumn columnTT46;
            private global::System.Data.DataColumn columnTT47;
            private global::System.Data.DataColumn columnTT48;
            private global::System.Data.DataColumn columnTT49;
            private global::System.Data.DataColumn columnTT50;
            private global::System.Data.DataColumn columnTT51;
            private global::System.Data.DataColumn columnTT52;
            private global::System.Data.DataColumn columnTT53;
            private global::System.Data.DataColumn columnTT54;
            private global::System.Data.DataColumn columnTT55;
            /// <summary>
            /// Sets the name before the columns are made. Tables["H_Table_Parvane2"] looks the
            /// table up by this name, and a DataAdapter Fill(dataSet, "H_Table_Parvane2") maps its
            /// result onto it, so renaming it here breaks both kinds of lookup.
            /// </summary>
            public H_Table_Parvane2DataTable() {
                this.TableName = "H_Table_Parvane2";
                // BeginInit and EndInit bracket InitClass, so the table stays in its initializing
                // state while all columns are added and EndInit completes the set-up in one step.
                // If a column add fails inside InitClass, the constructor throws and no table is
                // returned.
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
        }

        public partial class H_Table_Parvane3DataTable {
            private H_Table_Parvane3RowChangeEventHandler fi;
            private H_Table_Parvane3RowChangeEventHandler fh;
            private H_Table_Parvane3RowChangeEventHandler fk;
            private H_Table_Parvane3RowChangeEventHandler fj;
        }

        public partial class H_Table_Parvane4DataTable {
            /// <summary>
            /// Each property returns the column field of the same name. The properties expose
            /// TTTT88 to TTTT174 in runs: 88 to 107 first, then 168 to 174, then 108 to 167. Their
            /// order here has no effect, because a column's position comes only from the order in
            /// which it is added to the table.
            /// </summary>
            public global::System.Data.DataColumn TTTT88Column { get { return this.columnTTTT88; } }
            public global::System.Data.DataColumn TTTT89Column { get { return this.columnTTTT89; } }
            public global::System.Data.DataColumn TTTT90Column { get { return this.columnTTTT90; } }
            public global::System.Data.DataColumn TTTT91Column { get { return this.columnTTTT91; } }
            public global::System.Data.DataColumn TTTT92Column { get { return this.columnTTTT92; } }
            public global::System.Data.DataColumn TTTT93Column { get { return this.columnTTTT93; } }
            public global::System.Data.DataColumn TTTT94Column { get { return this.columnTTTT94; } }
            public global::System.Data.DataColumn TTTT95Column { get { return this.columnTTTT95; } }
            public global::System.Data.DataColumn TTTT96Column { get { return this.columnTTTT96; } }
            public global::System.Data.DataColumn TTTT97Column { get { return this.columnTTTT97; } }
            public global::System.Data.DataColumn TTTT98Column { get { return this.columnTTTT98; } }
            public global::System.Data.DataColumn TTTT99Column { get { return this.columnTTTT99; } }
            public global::System.Data.DataColumn TTTT100Column { get { return this.columnTTTT100; } }
            public global::System.Data.DataColumn TTTT101Column { get { return this.columnTTTT101; } }
            public global::System.Data.DataColumn TTTT102Column { get { return this.columnTTTT102; } }
            public global::System.Data.DataColumn TTTT103Column { get { return this.columnTTTT103; } }
            public global::System.Data.DataColumn TTTT104Column { get { return this.columnTTTT104; } }
            public global::System.Data.DataColumn TTTT105Column { get { return this.columnTTTT105; } }
            public global::System.Data.DataColumn TTTT106Column { get { return this.columnTTTT106; } }
            public global::System.Data.DataColumn TTTT107Column { get { return this.columnTTTT107; } }
            /// <summary>
            /// TTTT168 to TTTT174 sit between TTTT107 and TTTT108 only in this listing. Reading
            /// row[table.TTTT168Column] finds the column by object, not by where its property
            /// appears.
            /// </summary>
            public global::System.Data.DataColumn TTTT168Column { get { return this.columnTTTT168; } }
            public global::System.Data.DataColumn TTTT169Column { get { return this.columnTTTT169; } }
            public global::System.Data.DataColumn TTTT170Column { get { return this.columnTTTT170; } }
            public global::System.Data.DataColumn TTTT171Column { get { return this.columnTTTT171; } }
            public global::System.Data.DataColumn TTTT172Column { get { return this.columnTTTT172; } }
            public global::System.Data.DataColumn TTTT173Column { get { return this.columnTTTT173; } }
            public global::System.Data.DataColumn TTTT174Column { get { return this.columnTTTT174; } }
            public global::System.Data.DataColumn TTTT108Column { get { return this.columnTTTT108; } }
            public global::System.Data.DataColumn TTTT109Column { get { return this.columnTTTT109; } }
            public global::System.Data.DataColumn TTTT110Column { get { return this.columnTTTT110; } }
            public global::System.Data.DataColumn TTTT111Column { get { return this.columnTTTT111; } }
            public global::System.Data.DataColumn TTTT112Column { get { return this.columnTTTT112; } }
            public global::System.Data.DataColumn TTTT113Column { get { return this.columnTTTT113; } }
            public global::System.Data.DataColumn TTTT114Column { get { return this.columnTTTT114; } }
            public global::System.Data.DataColumn TTTT115Column { get { return this.columnTTTT115; } }
            public global::System.Data.DataColumn TTTT116Column { get { return this.columnTTTT116; } }
            public global::System.Data.DataColumn TTTT117Column { get { return this.columnTTTT117; } }
            public global::System.Data.DataColumn TTTT118Column { get { return this.columnTTTT118; } }
            public global::System.Data.DataColumn TTTT119Column { get { return this.columnTTTT119; } }
            public global::System.Data.DataColumn TTTT120Column { get { return this.columnTTTT120; } }
            public global::System.Data.DataColumn TTTT121Column { get { return this.columnTTTT121; } }
            public global::System.Data.DataColumn TTTT122Column { get { return this.columnTTTT122; } }
            public global::System.Data.DataColumn TTTT123Column { get { return this.columnTTTT123; } }
            public global::System.Data.DataColumn TTTT124Column { get { return this.columnTTTT124; } }
            public global::System.Data.DataColumn TTTT125Column { get { return this.columnTTTT125; } }
            public global::System.Data.DataColumn TTTT126Column { get { return this.columnTTTT126; } }
            public global::System.Data.DataColumn TTTT127Column { get { return this.columnTTTT127; } }
            public global::System.Data.DataColumn TTTT128Column { get { return this.columnTTTT128; } }
            public global::System.Data.DataColumn TTTT129Column { get { return this.columnTTTT129; } }
            public global::System.Data.DataColumn TTTT130Column { get { return this.columnTTTT130; } }
            public global::System.Data.DataColumn TTTT131Column { get { return this.columnTTTT131; } }
            public global::System.Data.DataColumn TTTT132Column { get { return this.columnTTTT132; } }
            public global::System.Data.DataColumn TTTT133Column { get { return this.columnTTTT133; } }
            public global::System.Data.DataColumn TTTT134Column { get { return this.columnTTTT134; } }
            public global::System.Data.DataColumn TTTT135Column { get { return this.columnTTTT135; } }
            public global::System.Data.DataColumn TTTT136Column { get { return this.columnTTTT136; } }
            public global::System.Data.DataColumn TTTT137Column { get { return this.columnTTTT137; } }
            public global::System.Data.DataColumn TTTT138Column { get { return this.columnTTTT138; } }
            public global::System.Data.DataColumn TTTT139Column { get { return this.columnTTTT139; } }
            public global::System.Data.DataColumn TTTT140Column { get { return this.columnTTTT140; } }
            public global::System.Data.DataColumn TTTT141Column { get { return this.columnTTTT141; } }
            public global::System.Data.DataColumn TTTT142Column { get { return this.columnTTTT142; } }
            public global::System.Data.DataColumn TTTT143Column { get { return this.columnTTTT143; } }
            public global::System.Data.DataColumn TTTT144Column { get { return this.columnTTTT144; } }
            public global::System.Data.DataColumn TTTT145Column { get { return this.columnTTTT145; } }
            public global::System.Data.DataColumn TTTT146Column { get { return this.columnTTTT146; } }
            public global::System.Data.DataColumn TTTT147Column { get { return this.columnTTTT147; } }
            public global::System.Data.DataColumn TTTT148Column { get { return this.columnTTTT148; } }
            public global::System.Data.DataColumn TTTT149Column { get { return this.columnTTTT149; } }
            public global::System.Data.DataColumn TTTT150Column { get { return this.columnTTTT150; } }
            public global::System.Data.DataColumn TTTT151Column { get { return this.columnTTTT151; } }
            public global::System.Data.DataColumn TTTT152Column { get { return this.columnTTTT152; } }
            public global::System.Data.DataColumn TTTT153Column { get { return this.columnTTTT153; } }
            public global::System.Data.DataColumn TTTT154Column { get { return this.columnTTTT154; } }
            public global::System.Data.DataColumn TTTT155Column { get { return this.columnTTTT155; } }
            public global::System.Data.DataColumn TTTT156Column { get { return this.columnTTTT156; } }
            public global::System.Data.DataColumn TTTT157Column { get { return this.columnTTTT157; } }
            public global::System.Data.DataColumn TTTT158Column { get { return this.columnTTTT158; } }
            public global::System.Data.DataColumn TTTT159Column { get { return this.columnTTTT159; } }
            public global::System.Data.DataColumn TTTT160Column { get { return this.columnTTTT160; } }
            public global::System.Data.DataColumn TTTT161Column { get { return this.columnTTTT161; } }
            public global::System.Data.DataColumn TTTT162Column { get { return this.columnTTTT162; } }
            public global::System.Data.DataColumn TTTT163Column { get { return this.columnTTTT163; } }
            public global::System.Data.DataColumn TTTT164Column { get { return this.columnTTTT164; } }
            public global::System.Data.DataColumn TTTT165Column { get { return this.columnTTTT165; } }
            public global::System.Data.DataColumn TTTT166Column { get { return this.columnTTTT166; } }
            public global::System.Data.DataColumn TTTT167Column { get { return this.columnTTTT167; } }
            /// <summary>
            /// Ersal and DataColumn1 close the list. Like the other accessors, they return the
            /// field as it stands, which is null until it is assigned.
            /// </summary>
            public global::System.Data.DataColumn ErsalColumn { get { return this.columnErsal; } }
            public global::System.Data.DataColumn DataColumn1Column { get { return this.columnDataColumn1; } }
            /// <summary>
            /// Count is Rows.Count. It includes rows marked Deleted until AcceptChanges removes
            /// them, and it excludes rows made by NewRow that were never added. For example, three
            /// rows added and one deleted still give 3 before AcceptChanges and 2 after.
            /// </summary>
            public int Count { get { return this.Rows.Count; } }
            /// <summary>
            /// Returns the row at position index, cast to H_Table_Parvane4Row. Positions run from 0
            /// to Count - 1, and anything outside that range throws IndexOutOfRangeException. A row
            /// of another class in Rows would make the cast throw InvalidCastException.
            /// </summary>
            public H_Table_Parvane4Row this[int index] { get { return ((H_Table_Parvane4Row)(this.Rows[index])); } }
            /// <summary>
            /// Clone and Copy call CreateInstance to make the new table. Overriding it keeps a copy
            /// of this table as H_Table_Parvane4DataTable rather than a plain DataTable; without
            /// it, casting table.Copy() to this class would fail.
            /// </summary>
            protected override global::System.Data.DataTable CreateInstance() { return new H_Table_Parvane4DataTable(); }
        }

        public partial class H_Table_Parvane5DataTable {
            private H_Table_Parvane5RowChangeEventHandler ew;
            private H_Table_Parvane5RowChangeEventHandler ev;
            private H_Table_Parvane5RowChangeEventHandler ey;
            private H_Table_Parvane5RowChangeEventHandler ex;
        }

        public partial class H_Table_Parvane6DataTable {
            /// <summary>
            /// Creates and adds the 54 columns of H_Table_Parvane6 in the order that fixes their
            /// positions. Id is at 0, code_a, code_sh, code_b, code_da and code_dy are at 1 to 5,
            /// TTTTTT1 to TTTTTT45 are at 6 to 50, and Ersal, Ersal2 and Ersal3 are at 51 to 53.
            /// Code that reads ItemArray or row[n] depends on this order. Adding a name already in
            /// the table throws DuplicateNameException, so this method can run only once per table.
            /// </summary>
            private void InitClass() {
                // Id holds decimal values. A value set through the row is converted to decimal, so
                // the text "13" is stored as 13, while text that is not a number is rejected with
                // an exception.
                this.columnId = new global::System.Data.DataColumn("Id", typeof(decimal), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnId);
                // code_a through code_dy are text columns made the same way as Id. The null
                // expression makes each one a stored column rather than a computed one, and
                // MappingType.Element writes it as a child element in WriteXml. AllowDBNull keeps
                // its default of true, so a row may be added with any of them empty.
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
                // TTTTTT1 to TTTTTT45 are all string columns. A number put into one is stored as
                // its text, so sorting or comparing them goes by text, where "10" comes before
                // "9".
                this.columnTTTTTT1 = new global::System.Data.DataColumn("TTTTTT1", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT1);
                this.columnTTTTTT2 = new global::System.Data.DataColumn("TTTTTT2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT2);
                this.columnTTTTTT3 = new global::System.Data.DataColumn("TTTTTT3", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT3);
                this.columnTTTTTT4 = new global::System.Data.DataColumn("TTTTTT4", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT4);
                this.columnTTTTTT5 = new global::System.Data.DataColumn("TTTTTT5", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT5);
                this.columnTTTTTT6 = new global::System.Data.DataColumn("TTTTTT6", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT6);
                this.columnTTTTTT7 = new global::System.Data.DataColumn("TTTTTT7", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT7);
                this.columnTTTTTT8 = new global::System.Data.DataColumn("TTTTTT8", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT8);
                this.columnTTTTTT9 = new global::System.Data.DataColumn("TTTTTT9", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT9);
                this.columnTTTTTT10 = new global::System.Data.DataColumn("TTTTTT10", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT10);
                this.columnTTTTTT11 = new global::System.Data.DataColumn("TTTTTT11", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT11);
                this.columnTTTTTT12 = new global::System.Data.DataColumn("TTTTTT12", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT12);
                this.columnTTTTTT13 = new global::System.Data.DataColumn("TTTTTT13", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT13);
                this.columnTTTTTT14 = new global::System.Data.DataColumn("TTTTTT14", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT14);
                this.columnTTTTTT15 = new global::System.Data.DataColumn("TTTTTT15", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT15);
                this.columnTTTTTT16 = new global::System.Data.DataColumn("TTTTTT16", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT16);
                this.columnTTTTTT17 = new global::System.Data.DataColumn("TTTTTT17", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT17);
                this.columnTTTTTT18 = new global::System.Data.DataColumn("TTTTTT18", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT18);
                this.columnTTTTTT19 = new global::System.Data.DataColumn("TTTTTT19", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT19);
                this.columnTTTTTT20 = new global::System.Data.DataColumn("TTTTTT20", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT20);
                this.columnTTTTTT21 = new global::System.Data.DataColumn("TTTTTT21", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT21);
                this.columnTTTTTT22 = new global::System.Data.DataColumn("TTTTTT22", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT22);
                this.columnTTTTTT23 = new global::System.Data.DataColumn("TTTTTT23", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT23);
                this.columnTTTTTT24 = new global::System.Data.DataColumn("TTTTTT24", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT24);
                this.columnTTTTTT25 = new global::System.Data.DataColumn("TTTTTT25", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT25);
                this.columnTTTTTT26 = new global::System.Data.DataColumn("TTTTTT26", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT26);
                this.columnTTTTTT27 = new global::System.Data.DataColumn("TTTTTT27", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT27);
                this.columnTTTTTT28 = new global::System.Data.DataColumn("TTTTTT28", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT28);
                this.columnTTTTTT29 = new global::System.Data.DataColumn("TTTTTT29", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT29);
                this.columnTTTTTT30 = new global::System.Data.DataColumn("TTTTTT30", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT30);
                this.columnTTTTTT31 = new global::System.Data.DataColumn("TTTTTT31", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT31);
                this.columnTTTTTT32 = new global::System.Data.DataColumn("TTTTTT32", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT32);
                this.columnTTTTTT33 = new global::System.Data.DataColumn("TTTTTT33", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT33);
                this.columnTTTTTT34 = new global::System.Data.DataColumn("TTTTTT34", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT34);
                this.columnTTTTTT35 = new global::System.Data.DataColumn("TTTTTT35", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT35);
                this.columnTTTTTT36 = new global::System.Data.DataColumn("TTTTTT36", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT36);
                this.columnTTTTTT37 = new global::System.Data.DataColumn("TTTTTT37", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT37);
                this.columnTTTTTT38 = new global::System.Data.DataColumn("TTTTTT38", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT38);
                this.columnTTTTTT39 = new global::System.Data.DataColumn("TTTTTT39", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT39);
                this.columnTTTTTT40 = new global::System.Data.DataColumn("TTTTTT40", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT40);
                this.columnTTTTTT41 = new global::System.Data.DataColumn("TTTTTT41", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT41);
                this.columnTTTTTT42 = new global::System.Data.DataColumn("TTTTTT42", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT42);
                this.columnTTTTTT43 = new global::System.Data.DataColumn("TTTTTT43", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT43);
                this.columnTTTTTT44 = new global::System.Data.DataColumn("TTTTTT44", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT44);
                this.columnTTTTTT45 = new global::System.Data.DataColumn("TTTTTT45", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTT45);
                // Ersal, Ersal2 and Ersal3 are this table's only bool columns. A cell left unset
                // holds DBNull, not false, so code that reads them must test for DBNull before
                // casting to bool.
                this.columnErsal = new global::System.Data.DataColumn("Ersal", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnErsal);
                this.columnErsal2 = new global::System.Data.DataColumn("Ersal2", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnErsal2);
                this.columnErsal3 = new global::System.Data.DataColumn("Ersal3", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnErsal3);
            }
            /// <summary>
            /// DataTable calls this whenever it makes a row, whether through NewRow or while a
            /// DataAdapter fills it. Every row of this table is therefore an H_Table_Parvane6Row,
            /// and the cast in NewH_Table_Parvane6Row succeeds.
            /// </summary>
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) { return new H_Table_Parvane6Row(builder); }
            /// <summary>
            /// Tells DataTable which class its rows are. Arrays of rows that the table builds
            /// itself, such as those Select returns, are then arrays of H_Table_Parvane6Row and can
            /// be cast to that array type as a whole.
            /// </summary>
            protected override global::System.Type GetRowType() { return typeof(H_Table_Parvane6Row); }
            /// <summary>
            /// Makes a row with this table's columns and their default values, in the Detached
            /// state. The row is not in Rows and does not count until it is passed to Rows.Add, and
            /// adding it to another table's Rows throws.
            /// </summary>
            public H_Table_Parvane6Row NewH_Table_Parvane6Row() { return ((H_Table_Parvane6Row)(this.NewRow())); }
        }

        public partial class H_Table_Parvane7DataTable {
            /// <summary>
            /// Creates the 56 columns of H_Table_Parvane7. Positions follow the order of the adds,
            /// not the names: Id is 0, the five code columns are 1 to 5, TTTTTTT1 to TTTTTTT42 are
            /// 6 to 47, Ersal is 48, TTTTTTT43 to TTTTTTT48 are 49 to 54, and chekP is 55. For
            /// example, row[49] is TTTTTTT43, not Ersal.
            /// </summary>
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
                // The TTTTTTT columns all hold text, and their numbers do not match their
                // positions. Up to TTTTTTT42 each sits five places after its number, and from
                // TTTTTTT43 on it sits six places after.
                this.columnTTTTTTT1 = new global::System.Data.DataColumn("TTTTTTT1", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT1);
                this.columnTTTTTTT2 = new global::System.Data.DataColumn("TTTTTTT2", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT2);
                this.columnTTTTTTT3 = new global::System.Data.DataColumn("TTTTTTT3", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT3);
                this.columnTTTTTTT4 = new global::System.Data.DataColumn("TTTTTTT4", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT4);
                this.columnTTTTTTT5 = new global::System.Data.DataColumn("TTTTTTT5", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT5);
                this.columnTTTTTTT6 = new global::System.Data.DataColumn("TTTTTTT6", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT6);
                this.columnTTTTTTT7 = new global::System.Data.DataColumn("TTTTTTT7", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT7);
                this.columnTTTTTTT8 = new global::System.Data.DataColumn("TTTTTTT8", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT8);
                this.columnTTTTTTT9 = new global::System.Data.DataColumn("TTTTTTT9", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT9);
                this.columnTTTTTTT10 = new global::System.Data.DataColumn("TTTTTTT10", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT10);
                this.columnTTTTTTT11 = new global::System.Data.DataColumn("TTTTTTT11", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT11);
                this.columnTTTTTTT12 = new global::System.Data.DataColumn("TTTTTTT12", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT12);
                this.columnTTTTTTT13 = new global::System.Data.DataColumn("TTTTTTT13", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT13);
                this.columnTTTTTTT14 = new global::System.Data.DataColumn("TTTTTTT14", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT14);
                this.columnTTTTTTT15 = new global::System.Data.DataColumn("TTTTTTT15", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT15);
                this.columnTTTTTTT16 = new global::System.Data.DataColumn("TTTTTTT16", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT16);
                this.columnTTTTTTT17 = new global::System.Data.DataColumn("TTTTTTT17", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT17);
                this.columnTTTTTTT18 = new global::System.Data.DataColumn("TTTTTTT18", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT18);
                this.columnTTTTTTT19 = new global::System.Data.DataColumn("TTTTTTT19", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT19);
                this.columnTTTTTTT20 = new global::System.Data.DataColumn("TTTTTTT20", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT20);
                this.columnTTTTTTT21 = new global::System.Data.DataColumn("TTTTTTT21", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT21);
                this.columnTTTTTTT22 = new global::System.Data.DataColumn("TTTTTTT22", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT22);
                this.columnTTTTTTT23 = new global::System.Data.DataColumn("TTTTTTT23", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT23);
                this.columnTTTTTTT24 = new global::System.Data.DataColumn("TTTTTTT24", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT24);
                this.columnTTTTTTT25 = new global::System.Data.DataColumn("TTTTTTT25", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT25);
                this.columnTTTTTTT26 = new global::System.Data.DataColumn("TTTTTTT26", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT26);
                this.columnTTTTTTT27 = new global::System.Data.DataColumn("TTTTTTT27", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT27);
                this.columnTTTTTTT28 = new global::System.Data.DataColumn("TTTTTTT28", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT28);
                this.columnTTTTTTT29 = new global::System.Data.DataColumn("TTTTTTT29", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT29);
                this.columnTTTTTTT30 = new global::System.Data.DataColumn("TTTTTTT30", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT30);
                this.columnTTTTTTT31 = new global::System.Data.DataColumn("TTTTTTT31", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT31);
                this.columnTTTTTTT32 = new global::System.Data.DataColumn("TTTTTTT32", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT32);
                this.columnTTTTTTT33 = new global::System.Data.DataColumn("TTTTTTT33", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT33);
                this.columnTTTTTTT34 = new global::System.Data.DataColumn("TTTTTTT34", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT34);
                this.columnTTTTTTT35 = new global::System.Data.DataColumn("TTTTTTT35", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT35);
                this.columnTTTTTTT36 = new global::System.Data.DataColumn("TTTTTTT36", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT36);
                this.columnTTTTTTT37 = new global::System.Data.DataColumn("TTTTTTT37", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT37);
                this.columnTTTTTTT38 = new global::System.Data.DataColumn("TTTTTTT38", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT38);
                this.columnTTTTTTT39 = new global::System.Data.DataColumn("TTTTTTT39", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT39);
                this.columnTTTTTTT40 = new global::System.Data.DataColumn("TTTTTTT40", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT40);
                this.columnTTTTTTT41 = new global::System.Data.DataColumn("TTTTTTT41", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT41);
                this.columnTTTTTTT42 = new global::System.Data.DataColumn("TTTTTTT42", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT42);
                // Ersal is added between TTTTTTT42 and TTTTTTT43, which is why it takes position
                // 48 and shifts the later text columns by one. Moving this pair of lines would
                // change the positions of TTTTTTT43 to TTTTTTT48 and of chekP.
                this.columnErsal = new global::System.Data.DataColumn("Ersal", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnErsal);
                // TTTTTTT43 takes position 49, right after Ersal. The six columns from here to
                // TTTTTTT48 fill positions 49 to 54.
                this.columnTTTTTTT43 = new global::System.Data.DataColumn("TTTTTTT43", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT43);
                this.columnTTTTTTT44 = new global::System.Data.DataColumn("TTTTTTT44", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT44);
                this.columnTTTTTTT45 = new global::System.Data.DataColumn("TTTTTTT45", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT45);
                this.columnTTTTTTT46 = new global::System.Data.DataColumn("TTTTTTT46", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT46);
                this.columnTTTTTTT47 = new global::System.Data.DataColumn("TTTTTTT47", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT47);
                this.columnTTTTTTT48 = new global::System.Data.DataColumn("TTTTTTT48", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnTTTTTTT48);
                // chekP is the last column, at position 55, and the second bool column after
                // Ersal. Like Ersal, it holds DBNull until a value is set.
                this.columnchekP = new global::System.Data.DataColumn("chekP", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnchekP);
            }
            /// <summary>
            /// Every row this table makes, whether by NewRow, by Rows.Add with an array of values,
            /// or by a fill, comes from here as an H_Table_Parvane7Row.
            /// </summary>
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) { return new H_Table_Parvane7Row(builder); }
            /// <summary>
            /// Gives DataTable the same row class that NewRowFromBuilder creates, so the row arrays
            /// the table builds can hold its own rows.
            /// </summary>
            protected override global::System.Type GetRowType() { return typeof(H_Table_Parvane7Row); }
            /// <summary>
            /// A typed wrapper over NewRow. The returned row has all 56 columns, is detached, and
            /// joins the table only when it is added to Rows.
            /// </summary>
            public H_Table_Parvane7Row NewH_Table_Parvane7Row() { return ((H_Table_Parvane7Row)(this.NewRow())); }
        }

        public partial class H_Table_Parvane8DataTable {
            /// <summary>
            /// H_Table_Parvane8 has a layout of its own. After Id and the five code columns come
            /// nineteen named columns, from Onvan to ArzyabiNSNA, making twenty-five column fields,
            /// each with a public read-only property that returns it.
            /// </summary>
            private global::System.Data.DataColumn columnId;
            public global::System.Data.DataColumn IdColumn { get { return this.columnId; } }
            private global::System.Data.DataColumn columncode_a;
            public global::System.Data.DataColumn code_aColumn { get { return this.columncode_a; } }
            private global::System.Data.DataColumn columncode_sh;
            public global::System.Data.DataColumn code_shColumn { get { return this.columncode_sh; } }
            private global::System.Data.DataColumn columncode_b;
            public global::System.Data.DataColumn code_bColumn { get { return this.columncode_b; } }
            private global::System.Data.DataColumn columncode_da;
            public global::System.Data.DataColumn code_daColumn { get { return this.columncode_da; } }
            private global::System.Data.DataColumn columncode_dy;
            public global::System.Data.DataColumn code_dyColumn { get { return this.columncode_dy; } }
            /// <summary>
            /// Onvan is the first of the nineteen named columns. The properties return the fields
            /// in the same pairing as the code columns above, with no conversion.
            /// </summary>
            private global::System.Data.DataColumn columnOnvan;
            public global::System.Data.DataColumn OnvanColumn { get { return this.columnOnvan; } }
            private global::System.Data.DataColumn columnCodeP;
            public global::System.Data.DataColumn CodePColumn { get { return this.columnCodeP; } }
            private global::System.Data.DataColumn columnBazdidKonande;
            public global::System.Data.DataColumn BazdidKonandeColumn { get { return this.columnBazdidKonande; } }
            private global::System.Data.DataColumn columnDateB;
            public global::System.Data.DataColumn DateBColumn { get { return this.columnDateB; } }
            private global::System.Data.DataColumn columnKhadamat;
            public global::System.Data.DataColumn KhadamatColumn { get { return this.columnKhadamat; } }
            private global::System.Data.DataColumn columnManbaeMABKH;
            public global::System.Data.DataColumn ManbaeMABKHColumn { get { return this.columnManbaeMABKH; } }
            private global::System.Data.DataColumn columnMahaleVariz;
            public global::System.Data.DataColumn MahaleVarizColumn { get { return this.columnMahaleVariz; } }
            private global::System.Data.DataColumn columnEstelamAMZ;
            public global::System.Data.DataColumn EstelamAMZColumn { get { return this.columnEstelamAMZ; } }
            private global::System.Data.DataColumn columnPeshraftFiziki;
            public global::System.Data.DataColumn PeshraftFizikiColumn { get { return this.columnPeshraftFiziki; } }
            private global::System.Data.DataColumn columnMofad99;
            public global::System.Data.DataColumn Mofad99Column { get { return this.columnMofad99; } }
            private global::System.Data.DataColumn columnFormha16;
            public global::System.Data.DataColumn Formha16Column { get { return this.columnFormha16; } }
            private global::System.Data.DataColumn columnSharhKh;
            public global::System.Data.DataColumn SharhKhColumn { get { return this.columnSharhKh; } }
            private global::System.Data.DataColumn columnMizanAvarez;
            public global::System.Data.DataColumn MizanAvarezColumn { get { return this.columnMizanAvarez; } }
            private global::System.Data.DataColumn columnMizanTakhfif;
            public global::System.Data.DataColumn MizanTakhfifColumn { get { return this.columnMizanTakhfif; } }
            private global::System.Data.DataColumn columnMizanVarizi;
            public global::System.Data.DataColumn MizanVariziColumn { get { return this.columnMizanVarizi; } }
            private global::System.Data.DataColumn columnMohasebeABKH;
            public global::System.Data.DataColumn MohasebeABKHColumn { get { return this.columnMohasebeABKH; } }
            private global::System.Data.DataColumn columnNameFE;
            public global::System.Data.DataColumn NameFEColumn { get { return this.columnNameFE; } }
            private global::System.Data.DataColumn columnMobile;
            public global::System.Data.DataColumn MobileColumn { get { return this.columnMobile; } }
            private global::System.Data.DataColumn columnArzyabiNSNA;
            public global::System.Data.DataColumn ArzyabiNSNAColumn { get { return this.columnArzyabiNSNA; } }
            /// <summary>
            /// Sets the table name "H_Table_Parvane8" before InitClass adds the columns between
            /// BeginInit and EndInit. The dataset and any name-based table mapping use this name.
            /// </summary>
            public H_Table_Parvane8DataTable() {
                this.TableName = "H_Table_Parvane8";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            /// <summary>
            /// Rows.Count of this table. Rows deleted but not yet accepted still count.
            /// </summary>
            public int Count { get { return this.Rows.Count; } }
            /// <summary>
            /// The row at index, as an H_Table_Parvane8Row. An index below 0, or at Count or above,
            /// throws IndexOutOfRangeException, so loops run i from 0 to Count - 1.
            /// </summary>
            public H_Table_Parvane8Row this[int index] { get { return ((H_Table_Parvane8Row)(this.Rows[index])); } }
            private H_Table_Parvane8RowChangeEventHandler fe;
            private H_Table_Parvane8RowChangeEventHandler fd;
            private H_Table_Parvane8RowChangeEventHandler fg;
            private H_Table_Parvane8RowChangeEventHandler ff;
        }

        public partial class amzakonadeganDehyarDataTable {
            /// <summary>
            /// amzakonadeganDehyar has fourteen columns, each kept in a private field with a
            /// read-only property: code, amzakonade, semat, name, date_as, date_ta, the five code
            /// columns, AsKarbar, AsEmza and amza.
            /// </summary>
            private global::System.Data.DataColumn columncode;
            public global::System.Data.DataColumn codeColumn { get { return this.columncode; } }
            private global::System.Data.DataColumn columnamzakonade;
            public global::System.Data.DataColumn amzakonadeColumn { get { return this.columnamzakonade; } }
            private global::System.Data.DataColumn columnsemat;
            public global::System.Data.DataColumn sematColumn { get { return this.columnsemat; } }
            private global::System.Data.DataColumn columnname;
            public global::System.Data.DataColumn nameColumn { get { return this.columnname; } }
            /// <summary>
            /// date_as and date_ta are text columns. Any text is accepted, and the column itself
            /// checks nothing about its form; ClsFunction.IsDate or SehatDate would have to be
            /// called before a value is stored to hold it to a Shamsi date.
            /// </summary>
            private global::System.Data.DataColumn columndate_as;
            public global::System.Data.DataColumn date_asColumn { get { return this.columndate_as; } }
            private global::System.Data.DataColumn columndate_ta;
            public global::System.Data.DataColumn date_taColumn { get { return this.columndate_ta; } }
            private global::System.Data.DataColumn columncode_a;
            public global::System.Data.DataColumn code_aColumn { get { return this.columncode_a; } }
            private global::System.Data.DataColumn columncode_sh;
            public global::System.Data.DataColumn code_shColumn { get { return this.columncode_sh; } }
            private global::System.Data.DataColumn columncode_b;
            public global::System.Data.DataColumn code_bColumn { get { return this.columncode_b; } }
            private global::System.Data.DataColumn columncode_da;
            public global::System.Data.DataColumn code_daColumn { get { return this.columncode_da; } }
            private global::System.Data.DataColumn columncode_dy;
            public global::System.Data.DataColumn code_dyColumn { get { return this.columncode_dy; } }
            private global::System.Data.DataColumn columnAsKarbar;
            public global::System.Data.DataColumn AsKarbarColumn { get { return this.columnAsKarbar; } }
            private global::System.Data.DataColumn columnAsEmza;
            public global::System.Data.DataColumn AsEmzaColumn { get { return this.columnAsEmza; } }
            private global::System.Data.DataColumn columnamza;
            public global::System.Data.DataColumn amzaColumn { get { return this.columnamza; } }
            /// <summary>
            /// Names the table "amzakonadeganDehyar" and builds its columns. The five other
            /// amzakonadegan constructors below do the same with their own names, which is what
            /// lets the six share one dataset.
            /// </summary>
            public amzakonadeganDehyarDataTable() {
                this.TableName = "amzakonadeganDehyar";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            /// <summary>
            /// Adds the fourteen columns in this order: code at position 0, amzakonade 1, semat 2,
            /// name 3, date_as 4, date_ta 5, code_a to code_dy 6 to 10, AsKarbar 11, AsEmza 12 and
            /// amza 13. The other amzakonadegan tables use the same names, types and order. So
            /// row.ItemArray from one, an array of 14 values, can be passed to Rows.Add of another,
            /// and each value lands in the column of the same name.
            /// </summary>
            private void InitClass() {
                // code is an int column, so a value outside the Int32 range, or text that is not a
                // whole number, is rejected when set.
                this.columncode = new global::System.Data.DataColumn("code", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode);
                this.columnamzakonade = new global::System.Data.DataColumn("amzakonade", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnamzakonade);
                this.columnsemat = new global::System.Data.DataColumn("semat", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnsemat);
                this.columnname = new global::System.Data.DataColumn("name", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnname);
                this.columndate_as = new global::System.Data.DataColumn("date_as", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columndate_as);
                this.columndate_ta = new global::System.Data.DataColumn("date_ta", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columndate_ta);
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
                // AsKarbar is the only bool column. Unset, it holds DBNull, which a plain cast to
                // bool does not accept.
                this.columnAsKarbar = new global::System.Data.DataColumn("AsKarbar", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnAsKarbar);
                this.columnAsEmza = new global::System.Data.DataColumn("AsEmza", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnAsEmza);
                // amza is the only binary column and holds a byte array. It is DBNull until set,
                // so code that turns it into an image must test for DBNull first.
                this.columnamza = new global::System.Data.DataColumn("amza", typeof(byte[]), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnamza);
            }
            /// <summary>
            /// Points each column field at the column of the same name already in Columns, without
            /// making any columns. It fits a table whose columns exist but whose fields must be
            /// brought in line with them. A name that is not found sets the field to null, and a
            /// property such as codeColumn then returns null.
            /// </summary>
            internal void InitVars() {
                this.columncode = base.Columns["code"];
                this.columnamzakonade = base.Columns["amzakonade"];
                this.columnsemat = base.Columns["semat"];
                this.columnname = base.Columns["name"];
                this.columndate_as = base.Columns["date_as"];
                this.columndate_ta = base.Columns["date_ta"];
                this.columncode_a = base.Columns["code_a"];
                this.columncode_sh = base.Columns["code_sh"];
                this.columncode_b = base.Columns["code_b"];
                this.columncode_da = base.Columns["code_da"];
                this.columncode_dy = base.Columns["code_dy"];
                this.columnAsKarbar = base.Columns["AsKarbar"];
                this.columnAsEmza = base.Columns["AsEmza"];
                this.columnamza = base.Columns["amza"];
            }
            /// <summary>
            /// Counts the rows in Rows, including deleted rows not yet accepted. An empty table
            /// gives 0.
            /// </summary>
            public int Count { get { return this.Rows.Count; } }
            /// <summary>
            /// The row at index, cast to amzakonadeganDehyarRow. Valid positions are 0 to Count -
            /// 1; outside them it throws IndexOutOfRangeException.
            /// </summary>
            public amzakonadeganDehyarRow this[int index] { get { return ((amzakonadeganDehyarRow)(this.Rows[index])); } }
            /// <summary>
            /// Makes each new row an amzakonadeganDehyarRow, so NewamzakonadeganDehyarRow and the
            /// indexer above can cast without failing.
            /// </summary>
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) { return new amzakonadeganDehyarRow(builder); }
            /// <summary>
            /// Reports amzakonadeganDehyarRow as the row class, matching NewRowFromBuilder, so the
            /// table's own row arrays are of that type.
            /// </summary>
            protected override global::System.Type GetRowType() { return typeof(amzakonadeganDehyarRow); }
            /// <summary>
            /// Clone and Copy build their new table through this, so table.Copy() can be cast back
            /// to amzakonadeganDehyarDataTable. A Clone has the same fourteen columns and no rows,
            /// while a Copy carries the rows too.
            /// </summary>
            protected override global::System.Data.DataTable CreateInstance() { return new amzakonadeganDehyarDataTable(); }
            /// <summary>
            /// A new detached row with all fourteen columns empty. It appears in Rows and in Count
            /// only after Rows.Add.
            /// </summary>
            public amzakonadeganDehyarRow NewamzakonadeganDehyarRow() { return ((amzakonadeganDehyarRow)(this.NewRow())); }
        }

        public partial class amzakonadeganMaliDataTable {
            /// <summary>
            /// amzakonadeganMali repeats the Dehyar class member for member: the same fourteen
            /// fields and properties and the same column names and types. Only the table name
            /// differs.
            /// </summary>
            private global::System.Data.DataColumn columncode;
            public global::System.Data.DataColumn codeColumn { get { return this.columncode; } }
            private global::System.Data.DataColumn columnamzakonade;
            public global::System.Data.DataColumn amzakonadeColumn { get { return this.columnamzakonade; } }
            private global::System.Data.DataColumn columnsemat;
            public global::System.Data.DataColumn sematColumn { get { return this.columnsemat; } }
            private global::System.Data.DataColumn columnname;
            public global::System.Data.DataColumn nameColumn { get { return this.columnname; } }
            private global::System.Data.DataColumn columndate_as;
            public global::System.Data.DataColumn date_asColumn { get { return this.columndate_as; } }
            private global::System.Data.DataColumn columndate_ta;
            public global::System.Data.DataColumn date_taColumn { get { return this.columndate_ta; } }
            private global::System.Data.DataColumn columncode_a;
            public global::System.Data.DataColumn code_aColumn { get { return this.columncode_a; } }
            private global::System.Data.DataColumn columncode_sh;
            public global::System.Data.DataColumn code_shColumn { get { return this.columncode_sh; } }
            private global::System.Data.DataColumn columncode_b;
            public global::System.Data.DataColumn code_bColumn { get { return this.columncode_b; } }
            private global::System.Data.DataColumn columncode_da;
            public global::System.Data.DataColumn code_daColumn { get { return this.columncode_da; } }
            private global::System.Data.DataColumn columncode_dy;
            public global::System.Data.DataColumn code_dyColumn { get { return this.columncode_dy; } }
            private global::System.Data.DataColumn columnAsKarbar;
            public global::System.Data.DataColumn AsKarbarColumn { get { return this.columnAsKarbar; } }
            private global::System.Data.DataColumn columnAsEmza;
            public global::System.Data.DataColumn AsEmzaColumn { get { return this.columnAsEmza; } }
            private global::System.Data.DataColumn columnamza;
            public global::System.Data.DataColumn amzaColumn { get { return this.columnamza; } }
            /// <summary>
            /// The name "amzakonadeganMali" is how this table is found in the dataset, where it
            /// sits at Tables[9].
            /// </summary>
            public amzakonadeganMaliDataTable() {
                this.TableName = "amzakonadeganMali";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            /// <summary>
            /// Same fourteen columns in the same order as the Dehyar table: code at 0 through amza
            /// at 13. An ItemArray taken from either table fits the other.
            /// </summary>
            private void InitClass() {
                this.columncode = new global::System.Data.DataColumn("code", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode);
                this.columnamzakonade = new global::System.Data.DataColumn("amzakonade", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnamzakonade);
                this.columnsemat = new global::System.Data.DataColumn("semat", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnsemat);
                this.columnname = new global::System.Data.DataColumn("name", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnname);
                this.columndate_as = new global::System.Data.DataColumn("date_as", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columndate_as);
                this.columndate_ta = new global::System.Data.DataColumn("date_ta", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columndate_ta);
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
                this.columnAsKarbar = new global::System.Data.DataColumn("AsKarbar", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnAsKarbar);
                this.columnAsEmza = new global::System.Data.DataColumn("AsEmza", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnAsEmza);
                this.columnamza = new global::System.Data.DataColumn("amza", typeof(byte[]), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnamza);
            }
            /// <summary>
            /// Rebinds the fourteen fields by name to the columns now in Columns. This brings the
            /// fields back in line when those columns have been replaced by others of the same
            /// names, and any name not found leaves its field null.
            /// </summary>
            internal void InitVars() {
                this.columncode = base.Columns["code"];
                this.columnamzakonade = base.Columns["amzakonade"];
                this.columnsemat = base.Columns["semat"];
                this.columnname = base.Columns["name"];
                this.columndate_as = base.Columns["date_as"];
                this.columndate_ta = base.Columns["date_ta"];
                this.columncode_a = base.Columns["code_a"];
                this.columncode_sh = base.Columns["code_sh"];
                this.columncode_b = base.Columns["code_b"];
                this.columncode_da = base.Columns["code_da"];
                this.columncode_dy = base.Columns["code_dy"];
                this.columnAsKarbar = base.Columns["AsKarbar"];
                this.columnAsEmza = base.Columns["AsEmza"];
                this.columnamza = base.Columns["amza"];
            }
            public int Count { get { return this.Rows.Count; } }
            /// <summary>
            /// The row at index as an amzakonadeganMaliRow. Positions outside 0 to Count - 1 throw
            /// IndexOutOfRangeException.
            /// </summary>
            public amzakonadeganMaliRow this[int index] { get { return ((amzakonadeganMaliRow)(this.Rows[index])); } }
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) { return new amzakonadeganMaliRow(builder); }
            protected override global::System.Type GetRowType() { return typeof(amzakonadeganMaliRow); }
            /// <summary>
            /// Gives Clone and Copy an amzakonadeganMaliDataTable to fill, so a copy keeps this
            /// class and its typed accessors.
            /// </summary>
            protected override global::System.Data.DataTable CreateInstance() { return new amzakonadeganMaliDataTable(); }
            public amzakonadeganMaliRow NewamzakonadeganMaliRow() { return ((amzakonadeganMaliRow)(this.NewRow())); }
        }

        public partial class amzakonadeganMemariDataTable {
            /// <summary>
            /// amzakonadeganMemari has the same fourteen column fields and properties as the Dehyar
            /// and Mali tables.
            /// </summary>
            private global::System.Data.DataColumn columncode;
            public global::System.Data.DataColumn codeColumn { get { return this.columncode; } }
            private global::System.Data.DataColumn columnamzakonade;
            public global::System.Data.DataColumn amzakonadeColumn { get { return this.columnamzakonade; } }
            private global::System.Data.DataColumn columnsemat;
            public global::System.Data.DataColumn sematColumn { get { return this.columnsemat; } }
            private global::System.Data.DataColumn columnname;
            public global::System.Data.DataColumn nameColumn { get { return this.columnname; } }
            private global::System.Data.DataColumn columndate_as;
            public global::System.Data.DataColumn date_asColumn { get { return this.columndate_as; } }
            private global::System.Data.DataColumn columndate_ta;
            public global::System.Data.DataColumn date_taColumn { get { return this.columndate_ta; } }
            private global::System.Data.DataColumn columncode_a;
            public global::System.Data.DataColumn code_aColumn { get { return this.columncode_a; } }
            private global::System.Data.DataColumn columncode_sh;
            public global::System.Data.DataColumn code_shColumn { get { return this.columncode_sh; } }
            private global::System.Data.DataColumn columncode_b;
            public global::System.Data.DataColumn code_bColumn { get { return this.columncode_b; } }
            private global::System.Data.DataColumn columncode_da;
            public global::System.Data.DataColumn code_daColumn { get { return this.columncode_da; } }
            private global::System.Data.DataColumn columncode_dy;
            public global::System.Data.DataColumn code_dyColumn { get { return this.columncode_dy; } }
            private global::System.Data.DataColumn columnAsKarbar;
            public global::System.Data.DataColumn AsKarbarColumn { get { return this.columnAsKarbar; } }
            private global::System.Data.DataColumn columnAsEmza;
            public global::System.Data.DataColumn AsEmzaColumn { get { return this.columnAsEmza; } }
            private global::System.Data.DataColumn columnamza;
            public global::System.Data.DataColumn amzaColumn { get { return this.columnamza; } }
            /// <summary>
            /// Named "amzakonadeganMemari"; it is Tables[10] in the dataset.
            /// </summary>
            public amzakonadeganMemariDataTable() {
                this.TableName = "amzakonadeganMemari";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            /// <summary>
            /// Builds the shared layout once more. code is an int at 0, the text columns follow,
            /// AsKarbar is the bool at 11, AsEmza is text at 12 and amza is bytes at 13. A second
            /// run on the same table would throw DuplicateNameException on "code".
            /// </summary>
            private void InitClass() {
                this.columncode = new global::System.Data.DataColumn("code", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode);
                this.columnamzakonade = new global::System.Data.DataColumn("amzakonade", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnamzakonade);
                this.columnsemat = new global::System.Data.DataColumn("semat", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnsemat);
                this.columnname = new global::System.Data.DataColumn("name", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnname);
                this.columndate_as = new global::System.Data.DataColumn("date_as", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columndate_as);
                this.columndate_ta = new global::System.Data.DataColumn("date_ta", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columndate_ta);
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
                this.columnAsKarbar = new global::System.Data.DataColumn("AsKarbar", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnAsKarbar);
                this.columnAsEmza = new global::System.Data.DataColumn("AsEmza", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnAsEmza);
                this.columnamza = new global::System.Data.DataColumn("amza", typeof(byte[]), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnamza);
            }
            /// <summary>
            /// Looks up each of the fourteen names in Columns and stores what it finds, null for a
            /// name that is absent.
            /// </summary>
            internal void InitVars() {
                this.columncode = base.Columns["code"];
                this.columnamzakonade = base.Columns["amzakonade"];
                this.columnsemat = base.Columns["semat"];
                this.columnname = base.Columns["name"];
                this.columndate_as = base.Columns["date_as"];
                this.columndate_ta = base.Columns["date_ta"];
                this.columncode_a = base.Columns["code_a"];
                this.columncode_sh = base.Columns["code_sh"];
                this.columncode_b = base.Columns["code_b"];
                this.columncode_da = base.Columns["code_da"];
                this.columncode_dy = base.Columns["code_dy"];
                this.columnAsKarbar = base.Columns["AsKarbar"];
                this.columnAsEmza = base.Columns["AsEmza"];
                this.columnamza = base.Columns["amza"];
            }
            public int Count { get { return this.Rows.Count; } }
            /// <summary>
            /// The row at index as an amzakonadeganMemariRow; index must be from 0 to Count - 1.
            /// </summary>
            public amzakonadeganMemariRow this[int index] { get { return ((amzakonadeganMemariRow)(this.Rows[index])); } }
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) { return new amzakonadeganMemariRow(builder); }
            protected override global::System.Type GetRowType() { return typeof(amzakonadeganMemariRow); }
            /// <summary>
            /// Typed NewRow for this table. The row stays detached, and outside Count, until it is
            /// added to Rows.
            /// </summary>
            protected override global::System.Data.DataTable CreateInstance() { return new amzakonadeganMemariDataTable(); }
            public amzakonadeganMemariRow NewamzakonadeganMemariRow() { return ((amzakonadeganMemariRow)(this.NewRow())); }
        }

        public partial class amzakonadeganNazerDataTable {
            /// <summary>
            /// amzakonadeganNazer, at Tables[11], uses the same fourteen-column layout as the other
            /// amzakonadegan tables.
            /// </summary>
            private global::System.Data.DataColumn columncode;
            public global::System.Data.DataColumn codeColumn { get { return this.columncode; } }
            private global::System.Data.DataColumn columnamzakonade;
            public global::System.Data.DataColumn amzakonadeColumn { get { return this.columnamzakonade; } }
            private global::System.Data.DataColumn columnsemat;
            public global::System.Data.DataColumn sematColumn { get { return this.columnsemat; } }
            private global::System.Data.DataColumn columnname;
            public global::System.Data.DataColumn nameColumn { get { return this.columnname; } }
            private global::System.Data.DataColumn columndate_as;
            public global::System.Data.DataColumn date_asColumn { get { return this.columndate_as; } }
            private global::System.Data.DataColumn columndate_ta;
            public global::System.Data.DataColumn date_taColumn { get { return this.columndate_ta; } }
            private global::System.Data.DataColumn columncode_a;
            public global::System.Data.DataColumn code_aColumn { get { return this.columncode_a; } }
            private global::System.Data.DataColumn columncode_sh;
            public global::System.Data.DataColumn code_shColumn { get { return this.columncode_sh; } }
            private global::System.Data.DataColumn columncode_b;
            public global::System.Data.DataColumn code_bColumn { get { return this.columncode_b; } }
            private global::System.Data.DataColumn columncode_da;
            public global::System.Data.DataColumn code_daColumn { get { return this.columncode_da; } }
            private global::System.Data.DataColumn columncode_dy;
            public global::System.Data.DataColumn code_dyColumn { get { return this.columncode_dy; } }
            private global::System.Data.DataColumn columnAsKarbar;
            public global::System.Data.DataColumn AsKarbarColumn { get { return this.columnAsKarbar; } }
            private global::System.Data.DataColumn columnAsEmza;
            public global::System.Data.DataColumn AsEmzaColumn { get { return this.columnAsEmza; } }
            private global::System.Data.DataColumn columnamza;
            public global::System.Data.DataColumn amzaColumn { get { return this.columnamza; } }
            /// <summary>
            /// The name "amzakonadeganNazer" must stay distinct from "amzakonadeganNazer1" set
            /// below, or the dataset constructor throws DuplicateNameException when it adds the
            /// second.
            /// </summary>
            public amzakonadeganNazerDataTable() {
                this.TableName = "amzakonadeganNazer";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            /// <summary>
            /// Same column order as its sister tables, so position 13 is always amza, the byte
            /// array, and position 11 is always AsKarbar, the bool.
            /// </summary>
            private void InitClass() {
                this.columncode = new global::System.Data.DataColumn("code", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode);
                this.columnamzakonade = new global::System.Data.DataColumn("amzakonade", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnamzakonade);
                this.columnsemat = new global::System.Data.DataColumn("semat", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnsemat);
                this.columnname = new global::System.Data.DataColumn("name", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnname);
                this.columndate_as = new global::System.Data.DataColumn("date_as", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columndate_as);
                this.columndate_ta = new global::System.Data.DataColumn("date_ta", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columndate_ta);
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
                this.columnAsKarbar = new global::System.Data.DataColumn("AsKarbar", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnAsKarbar);
                this.columnAsEmza = new global::System.Data.DataColumn("AsEmza", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnAsEmza);
                this.columnamza = new global::System.Data.DataColumn("amza", typeof(byte[]), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnamza);
            }
            /// <summary>
            /// Rebinds the column fields by name. The properties above return null for any column
            /// that is not found in Columns.
            /// </summary>
            internal void InitVars() {
                this.columncode = base.Columns["code"];
                this.columnamzakonade = base.Columns["amzakonade"];
                this.columnsemat = base.Columns["semat"];
                this.columnname = base.Columns["name"];
                this.columndate_as = base.Columns["date_as"];
                this.columndate_ta = base.Columns["date_ta"];
                this.columncode_a = base.Columns["code_a"];
                this.columncode_sh = base.Columns["code_sh"];
                this.columncode_b = base.Columns["code_b"];
                this.columncode_da = base.Columns["code_da"];
                this.columncode_dy = base.Columns["code_dy"];
                this.columnAsKarbar = base.Columns["AsKarbar"];
                this.columnAsEmza = base.Columns["AsEmza"];
                this.columnamza = base.Columns["amza"];
            }
            public int Count { get { return this.Rows.Count; } }
            /// <summary>
            /// Returns the row at index as an amzakonadeganNazerRow, throwing
            /// IndexOutOfRangeException outside 0 to Count - 1.
            /// </summary>
            public amzakonadeganNazerRow this[int index] { get { return ((amzakonadeganNazerRow)(this.Rows[index])); } }
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) { return new amzakonadeganNazerRow(builder); }
            protected override global::System.Type GetRowType() { return typeof(amzakonadeganNazerRow); }
            /// <summary>
            /// A copy made by Copy or Clone is created through this and so is again an
            /// amzakonadeganNazerDataTable.
            /// </summary>
            protected override global::System.Data.DataTable CreateInstance() { return new amzakonadeganNazerDataTable(); }
            public amzakonadeganNazerRow NewamzakonadeganNazerRow() { return ((amzakonadeganNazerRow)(this.NewRow())); }
            private amzakonadeganNazerRowChangeEventHandler es;
            private amzakonadeganNazerRowChangeEventHandler er;
            private amzakonadeganNazerRowChangeEventHandler eu;
            private amzakonadeganNazerRowChangeEventHandler et;
        }

        public partial class amzakonadeganNazer1DataTable {
            /// <summary>
            /// amzakonadeganNazer1 is a second table with the Nazer layout, kept apart by its name
            /// and its position, Tables[12].
            /// </summary>
            private global::System.Data.DataColumn columncode;
            public global::System.Data.DataColumn codeColumn { get { return this.columncode; } }
            private global::System.Data.DataColumn columnamzakonade;
            public global::System.Data.DataColumn amzakonadeColumn { get { return this.columnamzakonade; } }
            private global::System.Data.DataColumn columnsemat;
            public global::System.Data.DataColumn sematColumn { get { return this.columnsemat; } }
            private global::System.Data.DataColumn columnname;
            public global::System.Data.DataColumn nameColumn { get { return this.columnname; } }
            private global::System.Data.DataColumn columndate_as;
            public global::System.Data.DataColumn date_asColumn { get { return this.columndate_as; } }
            private global::System.Data.DataColumn columndate_ta;
            public global::System.Data.DataColumn date_taColumn { get { return this.columndate_ta; } }
            private global::System.Data.DataColumn columncode_a;
            public global::System.Data.DataColumn code_aColumn { get { return this.columncode_a; } }
            private global::System.Data.DataColumn columncode_sh;
            public global::System.Data.DataColumn code_shColumn { get { return this.columncode_sh; } }
            private global::System.Data.DataColumn columncode_b;
            public global::System.Data.DataColumn code_bColumn { get { return this.columncode_b; } }
            private global::System.Data.DataColumn columncode_da;
            public global::System.Data.DataColumn code_daColumn { get { return this.columncode_da; } }
            private global::System.Data.DataColumn columncode_dy;
            public global::System.Data.DataColumn code_dyColumn { get { return this.columncode_dy; } }
            private global::System.Data.DataColumn columnAsKarbar;
            public global::System.Data.DataColumn AsKarbarColumn { get { return this.columnAsKarbar; } }
            private global::System.Data.DataColumn columnAsEmza;
            public global::System.Data.DataColumn AsEmzaColumn { get { return this.columnAsEmza; } }
            private global::System.Data.DataColumn columnamza;
            public global::System.Data.DataColumn amzaColumn { get { return this.columnamza; } }
            /// <summary>
            /// Named "amzakonadeganNazer1"; the trailing 1 is the only difference from the Nazer
            /// table's name.
            /// </summary>
            public amzakonadeganNazer1DataTable() {
                this.TableName = "amzakonadeganNazer1";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            /// <summary>
            /// Same fourteen columns, names and types as amzakonadeganNazer, so rows of one can be
            /// added to the other position by position.
            /// </summary>
            private void InitClass() {
                this.columncode = new global::System.Data.DataColumn("code", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode);
                this.columnamzakonade = new global::System.Data.DataColumn("amzakonade", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnamzakonade);
                this.columnsemat = new global::System.Data.DataColumn("semat", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnsemat);
                this.columnname = new global::System.Data.DataColumn("name", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnname);
                this.columndate_as = new global::System.Data.DataColumn("date_as", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columndate_as);
                this.columndate_ta = new global::System.Data.DataColumn("date_ta", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columndate_ta);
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
                this.columnAsKarbar = new global::System.Data.DataColumn("AsKarbar", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnAsKarbar);
                this.columnAsEmza = new global::System.Data.DataColumn("AsEmza", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnAsEmza);
                this.columnamza = new global::System.Data.DataColumn("amza", typeof(byte[]), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnamza);
            }
            /// <summary>
            /// Rebinds the fourteen fields to the same-named columns in Columns; a missing name
            /// leaves its field null.
            /// </summary>
            internal void InitVars() {
                this.columncode = base.Columns["code"];
                this.columnamzakonade = base.Columns["amzakonade"];
                this.columnsemat = base.Columns["semat"];
                this.columnname = base.Columns["name"];
                this.columndate_as = base.Columns["date_as"];
                this.columndate_ta = base.Columns["date_ta"];
                this.columncode_a = base.Columns["code_a"];
                this.columncode_sh = base.Columns["code_sh"];
                this.columncode_b = base.Columns["code_b"];
                this.columncode_da = base.Columns["code_da"];
                this.columncode_dy = base.Columns["code_dy"];
                this.columnAsKarbar = base.Columns["AsKarbar"];
                this.columnAsEmza = base.Columns["AsEmza"];
                this.columnamza = base.Columns["amza"];
            }
            public int Count { get { return this.Rows.Count; } }
            /// <summary>
            /// The row at index, typed as amzakonadeganNazer1Row; index runs from 0 to Count - 1.
            /// </summary>
            public amzakonadeganNazer1Row this[int index] { get { return ((amzakonadeganNazer1Row)(this.Rows[index])); } }
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) { return new amzakonadeganNazer1Row(builder); }
            protected override global::System.Type GetRowType() { return typeof(amzakonadeganNazer1Row); }
            /// <summary>
            /// Keeps Clone and Copy of this table typed as amzakonadeganNazer1DataTable.
            /// </summary>
            protected override global::System.Data.DataTable CreateInstance() { return new amzakonadeganNazer1DataTable(); }
            public amzakonadeganNazer1Row NewamzakonadeganNazer1Row() { return ((amzakonadeganNazer1Row)(this.NewRow())); }
        }

        public partial class amzakonadeganTraraheSazeDataTable {
            /// <summary>
            /// amzakonadeganTraraheSaze, the last of the six amzakonadegan tables, at Tables[13],
            /// again with the same fourteen column fields and properties.
            /// </summary>
            private global::System.Data.DataColumn columncode;
            public global::System.Data.DataColumn codeColumn { get { return this.columncode; } }
            private global::System.Data.DataColumn columnamzakonade;
            public global::System.Data.DataColumn amzakonadeColumn { get { return this.columnamzakonade; } }
            private global::System.Data.DataColumn columnsemat;
            public global::System.Data.DataColumn sematColumn { get { return this.columnsemat; } }
            private global::System.Data.DataColumn columnname;
            public global::System.Data.DataColumn nameColumn { get { return this.columnname; } }
            private global::System.Data.DataColumn columndate_as;
            public global::System.Data.DataColumn date_asColumn { get { return this.columndate_as; } }
            private global::System.Data.DataColumn columndate_ta;
            public global::System.Data.DataColumn date_taColumn { get { return this.columndate_ta; } }
            private global::System.Data.DataColumn columncode_a;
            public global::System.Data.DataColumn code_aColumn { get { return this.columncode_a; } }
            private global::System.Data.DataColumn columncode_sh;
            public global::System.Data.DataColumn code_shColumn { get { return this.columncode_sh; } }
            private global::System.Data.DataColumn columncode_b;
            public global::System.Data.DataColumn code_bColumn { get { return this.columncode_b; } }
            private global::System.Data.DataColumn columncode_da;
            public global::System.Data.DataColumn code_daColumn { get { return this.columncode_da; } }
            private global::System.Data.DataColumn columncode_dy;
            public global::System.Data.DataColumn code_dyColumn { get { return this.columncode_dy; } }
            private global::System.Data.DataColumn columnAsKarbar;
            public global::System.Data.DataColumn AsKarbarColumn { get { return this.columnAsKarbar; } }
            private global::System.Data.DataColumn columnAsEmza;
            public global::System.Data.DataColumn AsEmzaColumn { get { return this.columnAsEmza; } }
            private global::System.Data.DataColumn columnamza;
            public global::System.Data.DataColumn amzaColumn { get { return this.columnamza; } }
            /// <summary>
            /// Named "amzakonadeganTraraheSaze" before its columns are built between BeginInit and
            /// EndInit.
            /// </summary>
            public amzakonadeganTraraheSazeDataTable() {
                this.TableName = "amzakonadeganTraraheSaze";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            /// <summary>
            /// The shared layout of fourteen columns, with code at 0 and amza at 13, added in the
            /// same order as in the other five amzakonadegan tables.
            /// </summary>
            private void InitClass() {
                this.columncode = new global::System.Data.DataColumn("code", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columncode);
                this.columnamzakonade = new global::System.Data.DataColumn("amzakonade", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnamzakonade);
                this.columnsemat = new global::System.Data.DataColumn("semat", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnsemat);
                this.columnname = new global::System.Data.DataColumn("name", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnname);
                this.columndate_as = new global::System.Data.DataColumn("date_as", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columndate_as);
                this.columndate_ta = new global::System.Data.DataColumn("date_ta", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columndate_ta);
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
                this.columnAsKarbar = new global::System.Data.DataColumn("AsKarbar", typeof(bool), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnAsKarbar);
                this.columnAsEmza = new global::System.Data.DataColumn("AsEmza", typeof(string), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnAsEmza);
                this.columnamza = new global::System.Data.DataColumn("amza", typeof(byte[]), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnamza);
            }
            /// <summary>
            /// Rebinds the column fields by name; after it runs, each property returns the column
            /// of its name in Columns, or null if there is none.
            /// </summary>
            internal void InitVars() {
                this.columncode = base.Columns["code"];
                this.columnamzakonade = base.Columns["amzakonade"];
                this.columnsemat = base.Columns["semat"];
                this.columnname = base.Columns["name"];
                this.columndate_as = base.Columns["date_as"];
                this.columndate_ta = base.Columns["date_ta"];
                this.columncode_a = base.Columns["code_a"];
                this.columncode_sh = base.Columns["code_sh"];
                this.columncode_b = base.Columns["code_b"];
                this.columncode_da = base.Columns["code_da"];
                this.columncode_dy = base.Columns["code_dy"];
                this.columnAsKarbar = base.Columns["AsKarbar"];
                this.columnAsEmza = base.Columns["AsEmza"];
                this.columnamza = base.Columns["amza"];
            }
            public int Count { get { return this.Rows.Count; } }
            /// <summary>
            /// Returns the row at index as an amzakonadeganTraraheSazeRow; positions outside 0 to
            /// Count - 1 throw.
            /// </summary>
            public amzakonadeganTraraheSazeRow this[int index] { get { return ((amzakonadeganTraraheSazeRow)(this.Rows[index])); } }
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) { return new amzakonadeganTraraheSazeRow(builder); }
            protected override global::System.Type GetRowType() { return typeof(amzakonadeganTraraheSazeRow); }
            protected override global::System.Data.DataTable CreateInstance() { return new amzakonadeganTraraheSazeDataTable(); }
            /// <summary>
            /// A detached amzakonadeganTraraheSazeRow with every column DBNull until set, added to
            /// the table only through Rows.Add.
            /// </summary>
            public amzakonadeganTraraheSazeRow NewamzakonadeganTraraheSazeRow() { return ((amzakonadeganTraraheSazeRow)(this.NewRow())); }
        }

        public partial class Table_ImageBarcodeDataTable {
            /// <summary>
            /// Table_ImageBarcode has just two columns: IdKarbar, an int, and imgbarcod, a byte
            /// array. Each has a private field and a read-only property returning it.
            /// </summary>
            private global::System.Data.DataColumn columnIdKarbar;
            public global::System.Data.DataColumn IdKarbarColumn { get { return this.columnIdKarbar; } }
            private global::System.Data.DataColumn columnimgbarcod;
            public global::System.Data.DataColumn imgbarcodColumn { get { return this.columnimgbarcod; } }
            /// <summary>
            /// Named "Table_ImageBarcode"; Tables["Table_ImageBarcode"] and a fill mapped to that
            /// name both find this table.
            /// </summary>
            public Table_ImageBarcodeDataTable() {
                this.TableName = "Table_ImageBarcode";
                this.BeginInit();
                this.InitClass();
                this.EndInit();
            }
            /// <summary>
            /// Adds IdKarbar at position 0 and imgbarcod at 1, so a row's ItemArray is { IdKarbar,
            /// imgbarcod } and Rows.Add(id, bytes) fills them in that order. Nothing here marks
            /// IdKarbar unique, so two rows with the same id can both be added.
            /// </summary>
            private void InitClass() {
                // IdKarbar is an int column, while ClsFunction.IdKarbar is a string. A value taken
                // from there is converted when set: "7" becomes 7, and text that is not a whole
                // number is rejected.
                this.columnIdKarbar = new global::System.Data.DataColumn("IdKarbar", typeof(int), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnIdKarbar);
                // imgbarcod holds the image bytes. It stays DBNull when no value is set, so
                // readers must check for DBNull before treating it as a byte array.
                this.columnimgbarcod = new global::System.Data.DataColumn("imgbarcod", typeof(byte[]), null, global::System.Data.MappingType.Element);
                base.Columns.Add(this.columnimgbarcod);
            }
            /// <summary>
            /// Rebinds the two fields by name to the columns in Columns; either field becomes null
            /// if its column is absent.
            /// </summary>
            internal void InitVars() {
                this.columnIdKarbar = base.Columns["IdKarbar"];
                this.columnimgbarcod = base.Columns["imgbarcod"];
            }
            /// <summary>
            /// Rows.Count for the barcode rows, with deleted rows counted until AcceptChanges.
            /// </summary>
            public int Count { get { return this.Rows.Count; } }
            /// <summary>
            /// The row at index as a Table_ImageBarcodeRow. An empty table has no valid index, so
            /// Count must be checked before reading this[0].
            /// </summary>
            public Table_ImageBarcodeRow this[int index] { get { return ((Table_ImageBarcodeRow)(this.Rows[index])); } }
            /// <summary>
            /// Makes every new row of this table a Table_ImageBarcodeRow, which keeps the casts in
            /// the indexer and in NewTable_ImageBarcodeRow valid.
            /// </summary>
            protected override global::System.Data.DataRow NewRowFromBuilder(global::System.Data.DataRowBuilder builder) { return new Table_ImageBarcodeRow(builder); }
            /// <summary>
            /// Names Table_ImageBarcodeRow as the row class for the arrays the table builds,
            /// matching NewRowFromBuilder.
            /// </summary>
            protected override global::System.Type GetRowType() { return typeof(Table_ImageBarcodeRow); }
            /// <summary>
            /// Clone and Copy create their new table through this, so they return a
            /// Table_ImageBarcodeDataTable with the same two columns.
            /// </summary>
            protected override global::System.Data.DataTable CreateInstance() { return new Table_ImageBarcodeDataTable(); }
            /// <summary>
            /// A new detached row with IdKarbar and imgbarcod both DBNull. It joins the table and
            /// its Count only when passed to Rows.Add.
            /// </summary>
            public Table_ImageBarcodeRow NewTable_ImageBarcodeRow() { return ((Table_ImageBarcodeRow)(this.NewRow())); }
        }

    }
}
