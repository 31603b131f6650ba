' Defines part of a typed ADO.NET DataSet with two strongly typed tables, sanad_kol and sanad. For
' sanad_kol, InitClass builds the column set and its null, length and read-only rules. The table's
' row factory overrides make every row it creates a sanad_kolRow, and the row-event overrides
' re-raise the base DataTable events with that typed row. GetTypedTableSchema gives XML
' serialization a wrapper type and adds the dataset's schema to the caller's schema set only when
' it isn't already there. The sanad table keeps one private field per column, and its constructors
' wrap setup in BeginInit/EndInit.
Option Compare Text

Partial Public Class DataSetSanad
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sanad_kolDataTable
        Inherits Global.System.Data.TypedTableBase(Of sanad_kolRow)
        
        ''' <summary>
        ''' Builds the sanad_kol schema: each column is created, added to the base Columns
        ''' collection, and stored in its field, then the constraints are applied. The order of the
        ''' Add calls fixes each column's ordinal, so code that reads by index or expects the XML
        ''' element order depends on it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Each column is built with a Nothing expression, so it stores values rather than
            ' computing them, and with MappingType.Element, so XML output writes it as a child
            ' element rather than an attribute.
            Me.columnsalmali = New Global.System.Data.DataColumn("salmali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsalmali)
            Me.columncode_s = New Global.System.Data.DataColumn("code_s", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_s)
            Me.columndate_s = New Global.System.Data.DataColumn("date_s", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_s)
            Me.columnsharh = New Global.System.Data.DataColumn("sharh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsharh)
            Me.columntaraz = New Global.System.Data.DataColumn("taraz", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntaraz)
            Me.columnsabt_m = New Global.System.Data.DataColumn("sabt_m", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsabt_m)
            Me.columnsabt_g = New Global.System.Data.DataColumn("sabt_g", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsabt_g)
            Me.columnsum_bad = New Global.System.Data.DataColumn("sum_bad", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsum_bad)
            Me.columnsum_bas = New Global.System.Data.DataColumn("sum_bas", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsum_bas)
            Me.columnekhtalaf = New Global.System.Data.DataColumn("ekhtalaf", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnekhtalaf)
            Me.columnr = New Global.System.Data.DataColumn("r", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnr)
            Me.columncode_h = New Global.System.Data.DataColumn("code_h", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_h)
            Me.columncode_g = New Global.System.Data.DataColumn("code_g", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_g)
            Me.columncode_k = New Global.System.Data.DataColumn("code_k", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_k)
            Me.columncode_m = New Global.System.Data.DataColumn("code_m", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m)
            Me.columncode_t = New Global.System.Data.DataColumn("code_t", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t)
            Me.columncode_mh = New Global.System.Data.DataColumn("code_mh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_mh)
            Me.columnsharh_articl = New Global.System.Data.DataColumn("sharh_articl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsharh_articl)
            Me.columnmab_bad = New Global.System.Data.DataColumn("mab_bad", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_bad)
            Me.columnmab_bas = New Global.System.Data.DataColumn("mab_bas", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_bas)
            Me.columnname_m = New Global.System.Data.DataColumn("name_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_m)
            Me.columnid = New Global.System.Data.DataColumn("id", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid)
            Me.columnnoe = New Global.System.Data.DataColumn("noe", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnoe)
            Me.columnnoe_bad_bas = New Global.System.Data.DataColumn("noe_bad_bas", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnoe_bad_bas)
            Me.columncode_h_m = New Global.System.Data.DataColumn("code_h_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_h_m)
            Me.columnname_h_m = New Global.System.Data.DataColumn("name_h_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_h_m)
            Me.columncode_sal = New Global.System.Data.DataColumn("code_sal", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_sal)
            Me.columnsh_atf = New Global.System.Data.DataColumn("sh_atf", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsh_atf)
            Me.columnnoe_atf = New Global.System.Data.DataColumn("noe_atf", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnoe_atf)
            Me.columncode_hk = New Global.System.Data.DataColumn("code_hk", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hk)
            Me.columnname_k = New Global.System.Data.DataColumn("name_k", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_k)
            Me.columncode_hm = New Global.System.Data.DataColumn("code_hm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hm)
            Me.columnname_mh = New Global.System.Data.DataColumn("name_mh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_mh)
            Me.columnname_t = New Global.System.Data.DataColumn("name_t", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_t)
            Me.columnshomare = New Global.System.Data.DataColumn("shomare", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshomare)
            Me.columncode_a = New Global.System.Data.DataColumn("code_a", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_a)
            Me.columncode_sh = New Global.System.Data.DataColumn("code_sh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_sh)
            Me.columncode_b = New Global.System.Data.DataColumn("code_b", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_b)
            Me.columncode_da = New Global.System.Data.DataColumn("code_da", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_da)
            Me.columncode_dy = New Global.System.Data.DataColumn("code_dy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_dy)
            Me.columnchek = New Global.System.Data.DataColumn("chek", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchek)
            Me.columnsh_fish = New Global.System.Data.DataColumn("sh_fish", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsh_fish)
            Me.columncode_t2 = New Global.System.Data.DataColumn("code_t2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t2)
            Me.columncode_goroh = New Global.System.Data.DataColumn("code_goroh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_goroh)
            Me.columncode_zirgoroh = New Global.System.Data.DataColumn("code_zirgoroh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_zirgoroh)
            Me.columncode_ht = New Global.System.Data.DataColumn("code_ht", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_ht)
            Me.columnname_ht = New Global.System.Data.DataColumn("name_ht", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_ht)
            Me.columnname_vabaste = New Global.System.Data.DataColumn("name_vabaste", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_vabaste)
            Me.columnname_h = New Global.System.Data.DataColumn("name_h", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_h)
            ' Constraints are set only after every column exists. With AllowDBNull false, a row
            ' whose salmali or code_s is still DBNull when it is added or committed raises
            ' NoNullAllowedException, so new rows must set both integers first.
            Me.columnsalmali.AllowDBNull = false
            Me.columncode_s.AllowDBNull = false
            ' On string columns DataTable enforces MaxLength when a value is set: date_s takes a
            ' 10-character string, and an 11-character one is rejected with an exception instead
            ' of being cut short.
            Me.columndate_s.MaxLength = 10
            Me.columnsharh.MaxLength = 500
            Me.columncode_h.MaxLength = 20
            ' A ReadOnly column can get its value while the row is first being loaded or added,
            ' but assigning to it on a row already in the table throws ReadOnlyException, so edits
            ' to sharh_articl must go through the data source.
            Me.columnsharh_articl.ReadOnly = true
            Me.columnsharh_articl.MaxLength = 500
            Me.columnname_m.MaxLength = 250
            ' id holds at most one character; any longer string is rejected when assigned.
            Me.columnid.MaxLength = 1
            ' noe, noe_bad_bas, code_h_m, name_h_m, noe_atf, name_k, name_mh, name_ht and
            ' name_vabaste are read-only too, so the same rule applies: they are filled when rows
            ' load and cannot be edited on an attached row.
            Me.columnnoe.ReadOnly = true
            Me.columnnoe_bad_bas.ReadOnly = true
            Me.columncode_h_m.ReadOnly = true
            Me.columncode_h_m.MaxLength = 45
            Me.columnname_h_m.ReadOnly = true
            Me.columnname_h_m.MaxLength = 250
            Me.columnnoe_atf.ReadOnly = true
            Me.columnnoe_atf.MaxLength = 20
            Me.columncode_hk.MaxLength = 15
            Me.columnname_k.ReadOnly = true
            Me.columnname_k.MaxLength = 250
            Me.columncode_hm.MaxLength = 15
            Me.columnname_mh.ReadOnly = true
            Me.columnname_mh.MaxLength = 250
            Me.columnname_t.MaxLength = 250
            ' These five string columns, code_a through code_dy, are each non-nullable and capped
            ' at 10 characters. A column's default is DBNull unless it is set, so a new row that
            ' skips any of them fails on add.
            Me.columncode_a.AllowDBNull = false
            Me.columncode_a.MaxLength = 10
            Me.columncode_sh.AllowDBNull = false
            Me.columncode_sh.MaxLength = 10
            Me.columncode_b.AllowDBNull = false
            Me.columncode_b.MaxLength = 10
            Me.columncode_da.AllowDBNull = false
            Me.columncode_da.MaxLength = 10
            Me.columncode_dy.AllowDBNull = false
            Me.columncode_dy.MaxLength = 10
            Me.columnsh_fish.MaxLength = 50
            Me.columncode_ht.MaxLength = 15
            Me.columnname_ht.ReadOnly = true
            Me.columnname_ht.MaxLength = 150
            Me.columnname_vabaste.ReadOnly = true
            Me.columnname_vabaste.MaxLength = 150
            Me.columnname_h.MaxLength = 250
        End Sub
        
        ''' <summary>
        ''' NewRow routes through NewRowFromBuilder, so the cast always succeeds. The returned row
        ''' has this table's schema but is detached: it takes no part in Rows, events or constraints
        ''' until passed to Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newsanad_kolRow() As sanad_kolRow
            Return CType(Me.NewRow,sanad_kolRow)
        End Function
        
        ''' <summary>
        ''' DataTable calls this factory for every row it creates, whether from NewRow, an adapter
        ''' fill, a merge or deserialization, so every row in the table is a sanad_kolRow and the
        ''' casts in the event overrides hold.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New sanad_kolRow(builder)
        End Function
        
        ''' <summary>
        ''' Tells the base class which row type to use when it allocates typed arrays, so results
        ''' such as those from Select can be cast to sanad_kolRow arrays.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(sanad_kolRow)
        End Function
        
        ''' <summary>
        ''' The base is called first so that handlers of the plain DataTable.RowChanged event run
        ''' before the typed event. e.Action passes through unchanged, so subscribers can tell an
        ''' add from a change, commit or rollback.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            ' sanad_kolRowChanged and the three other events raised below are declared outside the
            ' code shown here; each receives the same row and action the base event carried.
            RaiseEvent sanad_kolRowChanged(Me, New sanad_kolRowChangeEvent(CType(e.Row,sanad_kolRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' RowChanging fires before the change is applied. A handler of either the base event or
        ''' the typed event that throws aborts the pending change, so the row keeps its previous
        ''' values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent sanad_kolRowChanging(Me, New sanad_kolRowChangeEvent(CType(e.Row,sanad_kolRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' When RowDeleted fires, the row is already in the Deleted state. Handlers must read its
        ''' values through DataRowVersion.Original, because reading current values throws
        ''' DeletedRowInaccessibleException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent sanad_kolRowDeleted(Me, New sanad_kolRowChangeEvent(CType(e.Row,sanad_kolRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' RowDeleting fires while the row still holds its current values, so handlers that need
        ''' the data should read it here rather than in the Deleted handler.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent sanad_kolRowDeleting(Me, New sanad_kolRowChangeEvent(CType(e.Row,sanad_kolRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove detaches the row at once instead of marking it Deleted, so no pending delete
        ''' is left for a data adapter to send; use the row's Delete method when the database row
        ''' must be removed too. Passing a row that is not in this table raises an exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removesanad_kolRow(ByVal row As sanad_kolRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' XML serialization calls this to get the schema type for the table. It builds a complex
        ''' type whose sequence holds any number of elements from the XML Schema namespace followed
        ''' by one element from the diffgram namespace, plus two fixed attributes naming the dataset
        ''' namespace and the table type. It also makes sure the dataset's own schema is in xs. It
        ''' returns the same type object on every path; only whether xs grows differs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            ' A new empty DataSetSanad is created only to read its Namespace and serializable
            ' schema; it holds no rows, and the tables the caller is serializing are not read.
            Dim ds As DataSetSanad = New DataSetSanad()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 with MaxOccurs Decimal.MaxValue is how System.Xml.Schema expresses an
            ' unbounded count, so zero or more schema elements may come before the data.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates a wildcard element only when the set holds a schema for it
            ' and otherwise accepts it as is.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1, with MaxOccurs left at its default of 1, requires exactly one diffgram
            ' element after the schema elements.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            ' The fixed attribute values let a reader match the serialized type to this dataset's
            ' namespace and to the sanad_kolDataTable type name.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "sanad_kolDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' If xs has no schema with the dataset's target namespace, the comparison block is
            ' skipped and the schema is added directly below.
            If xs.Contains(dsSchema.TargetNamespace) Then
                ' s1 receives the dataset schema once; s2 is reused for each candidate already in
                ' xs that shares the target namespace, so each candidate costs one serialization
                ' into the same buffer.
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        ' Truncating s2 clears the bytes of the previous candidate, so the length
                        ' check below compares only the current one. Without it, a shorter
                        ' candidate would leave stale bytes behind and its length would be wrong.
                        s2.SetLength(0)
                        schema.Write(s2)
                        ' Equal length is a cheap first filter. For example, a 1200-byte s1
                        ' against a 1180-byte candidate moves on to the next candidate without
                        ' reading either stream.
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            ' Both streams move forward one byte per step, and the loop stops when
                            ' s1 is used up or when a pair of bytes differs. The empty body is
                            ' intended, because the reads in the condition do the work.
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            ' When the loop ran to the end of s1, the candidate is treated as the
                            ' same schema already in xs, and the method returns without adding a
                            ' duplicate that would clash on the shared target namespace.
                            If (s1.Position = s1.Length) Then
                                ' A Return inside Try still runs the Finally block, so both
                                ' streams are closed on this exit too.
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    ' Finally closes both memory streams on every exit path: an early return,
                    ' running out of candidates, or an exception thrown by a schema Write.
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            ' Reached when no schema in xs had the target namespace or none of those candidates
            ' matched byte for byte; only then does the set gain the dataset schema.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class sanadDataTable
        Inherits Global.System.Data.TypedTableBase(Of sanadRow)
        
        ''' <summary>
        ''' Each private field holds one of this table's DataColumn objects and is returned
        ''' unchanged by the matching Column property; the field stays Nothing until something
        ''' assigns it. Unlike sanad_kol, sanad has name_ma, dae_ch, code_hd, code_gd, code_kd,
        ''' code_md, code_td, vagh, DataColumn1, bada, basa and CodeHK, and lacks code_hk, name_k,
        ''' code_hm, name_mh, name_t, code_ht, name_ht and name_h. Rows therefore cannot be copied
        ''' between the two tables by ordinal or by a plain column-name match.
        ''' </summary>
        Private columnsalmali As Global.System.Data.DataColumn
        
        Private columncode_s As Global.System.Data.DataColumn
        
        Private columndate_s As Global.System.Data.DataColumn
        
        Private columnsharh As Global.System.Data.DataColumn
        
        Private columntaraz As Global.System.Data.DataColumn
        
        Private columnsabt_m As Global.System.Data.DataColumn
        
        Private columnsabt_g As Global.System.Data.DataColumn
        
        Private columnsum_bad As Global.System.Data.DataColumn
        
        Private columnsum_bas As Global.System.Data.DataColumn
        
        Private columnekhtalaf As Global.System.Data.DataColumn
        
        Private columnr As Global.System.Data.DataColumn
        
        Private columncode_h As Global.System.Data.DataColumn
        
        Private columncode_g As Global.System.Data.DataColumn
        
        Private columncode_k As Global.System.Data.DataColumn
        
        Private columncode_m As Global.System.Data.DataColumn
        
        Private columncode_t As Global.System.Data.DataColumn
        
        Private columncode_mh As Global.System.Data.DataColumn
        
        Private columnsharh_articl As Global.System.Data.DataColumn
        
        Private columnmab_bad As Global.System.Data.DataColumn
        
        Private columnmab_bas As Global.System.Data.DataColumn
        
        Private columnname_m As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' name_ma sits between name_m and id here, so from this point on sanad's column positions
        ''' no longer line up with the matching names in sanad_kol.
        ''' </summary>
        Private columnname_ma As Global.System.Data.DataColumn
        
        Private columnid As Global.System.Data.DataColumn
        
        Private columnnoe As Global.System.Data.DataColumn
        
        Private columnnoe_bad_bas As Global.System.Data.DataColumn
        
        Private columncode_h_m As Global.System.Data.DataColumn
        
        Private columnname_h_m As Global.System.Data.DataColumn
        
        Private columncode_sal As Global.System.Data.DataColumn
        
        Private columnsh_atf As Global.System.Data.DataColumn
        
        Private columnnoe_atf As Global.System.Data.DataColumn
        
        Private columnshomare As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' dae_ch through vagh form a block with no counterpart in sanad_kol's column list.
        ''' </summary>
        Private columndae_ch As Global.System.Data.DataColumn
        
        Private columncode_hd As Global.System.Data.DataColumn
        
        Private columncode_gd As Global.System.Data.DataColumn
        
        Private columncode_kd As Global.System.Data.DataColumn
        
        Private columncode_md As Global.System.Data.DataColumn
        
        Private columncode_td As Global.System.Data.DataColumn
        
        Private columnvagh As Global.System.Data.DataColumn
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columnchek As Global.System.Data.DataColumn
        
        Private columnsh_fish As Global.System.Data.DataColumn
        
        Private columncode_t2 As Global.System.Data.DataColumn
        
        Private columncode_goroh As Global.System.Data.DataColumn
        
        Private columncode_zirgoroh As Global.System.Data.DataColumn
        
        Private columnname_vabaste As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' DataColumn1, bada, basa and CodeHK come last in the declarations; CodeHK differs in
        ''' letter case from sanad_kol's code_hk, and they are separate fields in separate tables.
        ''' </summary>
        Private columnDataColumn1 As Global.System.Data.DataColumn
        
        Private columnbada As Global.System.Data.DataColumn
        
        Private columnbasa As Global.System.Data.DataColumn
        
        Private columnCodeHK As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            ' The parameterless constructor forwards false, so a table built this way skips
            ' InitExpressions.
            Me.New(false)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal initExpressions As Boolean)
            ' TableName is set to "sanad" before InitClass runs. BeginInit and EndInit bracket the
            ' setup so the table applies its column and constraint settings together at EndInit;
            ' InitExpressions runs inside that bracket only when initExpressions is true.
            MyBase.New
            Me.TableName = "sanad"
            Me.BeginInit
            Me.InitClass
            If initExpressions Then
                Me.InitExpressions
            End If
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Cultures are compared by their ToString names, for example en-US against de-DE.
            ' Under Option Compare Text this test and the Namespace test below ignore case, so
            ' namespaces that differ only in letter case count as equal and are not copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied every time, whether or not they match the
            ' DataSet.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' This property and every Column property after it return the stored field, giving callers
        ''' the DataColumn object itself for indexing rows, building expressions or binding, with no
        ''' lookup by name. Each returns Nothing if its field was never assigned.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property salmaliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsalmali
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_sColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_s
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property date_sColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_s
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sharhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsharh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tarazColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntaraz
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sabt_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsabt_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sabt_gColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsabt_g
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sum_badColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsum_bad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sum_basColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsum_bas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ekhtalafColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnekhtalaf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_hColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_h
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_gColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_g
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_kColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_k
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_tColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_t
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_mhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_mh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sharh_articlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsharh_articl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_badColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_bad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_basColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_bas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_m
            End Get
        End Property
        
        ''' <summary>
        ''' name_maColumn exists only on sanad; sanad_kol has no name_ma column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_maColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_ma
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property noeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnoe
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property noe_bad_basColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnoe_bad_bas
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_h_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_h_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_h_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_h_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_salColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_sal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sh_atfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsh_atf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property noe_atfColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnoe_atf
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property shomareColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshomare
            End Get
        End Property
        
        ''' <summary>
        ''' dae_chColumn and the code_hd to code_td accessors after it expose columns that only
        ''' sanad has, so code written against sanad_kol cannot reach them.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dae_chColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndae_ch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_hdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_hd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_gdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_gd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_kdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_kd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_mdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_md
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_tdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_td
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property vaghColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvagh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_aColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_a
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_shColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_sh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_b
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_daColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_da
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_dyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_dy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property chekColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchek
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sh_fishColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsh_fish
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_t2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_gorohColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_goroh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_zirgorohColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_zirgoroh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_vabasteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_vabaste
            End Get
        End Property
        
        ''' <summary>
        ''' DataColumn1Column returns the columnDataColumn1 field unchanged, the same as every other
        ''' accessor.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DataColumn1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDataColumn1
            End Get
        End Property
        
        ''' <summary>
        ''' badaColumn and basaColumn, like DataColumn1Column, expose columns that appear only in
        ''' sanad.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property badaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbada
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property basaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbasa
            End Get
        End Property
        
    End Class
    
End Class
