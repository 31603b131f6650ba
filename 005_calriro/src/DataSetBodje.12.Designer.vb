Option Compare Text

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sanad_kol2DataTable
        Inherits Global.System.Data.TypedTableBase(Of sanad_kol2Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Private Sub InitClass()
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
            Me.columnsh_fish = New Global.System.Data.DataColumn("sh_fish", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsh_fish)
            Me.columncode_t2 = New Global.System.Data.DataColumn("code_t2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t2)
            Me.columncode_goroh = New Global.System.Data.DataColumn("code_goroh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_goroh)
            Me.columncode_zirgoroh = New Global.System.Data.DataColumn("code_zirgoroh", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_zirgoroh)
            Me.columnsalmali.AllowDBNull = false
            Me.columncode_s.AllowDBNull = false
            Me.columndate_s.MaxLength = 10
            Me.columnsharh.MaxLength = 500
            Me.columncode_h.MaxLength = 20
            Me.columnsharh_articl.ReadOnly = true
            Me.columnsharh_articl.MaxLength = 500
            Me.columnname_m.MaxLength = 250
            Me.columnid.MaxLength = 1
            Me.columnnoe.ReadOnly = true
            Me.columnnoe_bad_bas.ReadOnly = true
            Me.columncode_h_m.ReadOnly = true
            Me.columncode_h_m.MaxLength = 45
            Me.columnname_h_m.ReadOnly = true
            Me.columnname_h_m.MaxLength = 250
            Me.columnnoe_atf.ReadOnly = true
            Me.columnnoe_atf.MaxLength = 20
            Me.columncode_hk.MaxLength = 15
            Me.columnname_k.MaxLength = 250
            Me.columncode_hm.MaxLength = 15
            Me.columnname_mh.ReadOnly = true
            Me.columnname_mh.MaxLength = 250
            Me.columnname_t.MaxLength = 250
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
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Function Newsanad_kol2Row() As sanad_kol2Row
            Return CType(Me.NewRow,sanad_kol2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New sanad_kol2Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(sanad_kol2Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent sanad_kol2RowChanged(Me, New sanad_kol2RowChangeEvent(CType(e.Row,sanad_kol2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent sanad_kol2RowChanging(Me, New sanad_kol2RowChangeEvent(CType(e.Row,sanad_kol2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent sanad_kol2RowDeleted(Me, New sanad_kol2RowChangeEvent(CType(e.Row,sanad_kol2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent sanad_kol2RowDeleting(Me, New sanad_kol2RowChangeEvent(CType(e.Row,sanad_kol2Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Sub Removesanad_kol2Row(ByVal row As sanad_kol2Row)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As DataSetBodje = New DataSetBodje
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "sanad_kol2DataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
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
    Partial Public Class serch_hasab_tafrig_tafzelDataTable
        Inherits Global.System.Data.TypedTableBase(Of serch_hasab_tafrig_tafzelRow)
        
        Private columnsalmali As Global.System.Data.DataColumn
        
        Private columncode_g As Global.System.Data.DataColumn
        
        Private columnname_g As Global.System.Data.DataColumn
        
        Private columncode_k As Global.System.Data.DataColumn
        
        Private columnname_k As Global.System.Data.DataColumn
        
        Private columncode_hk As Global.System.Data.DataColumn
        
        Private columncode_m As Global.System.Data.DataColumn
        
        Private columnname_m As Global.System.Data.DataColumn
        
        Private columncode_hm As Global.System.Data.DataColumn
        
        Private columncode_t As Global.System.Data.DataColumn
        
        Private columnname_t As Global.System.Data.DataColumn
        
        Private columncode_ht As Global.System.Data.DataColumn
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columncode_t2 As Global.System.Data.DataColumn
        
        Private columnname_t2 As Global.System.Data.DataColumn
        
        Private columncode_h_t2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "serch_hasab_tafrig_tafzel"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property salmaliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsalmali
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property code_gColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_g
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property name_gColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_g
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property code_kColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_k
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property name_kColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_k
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property code_hkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_hk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property code_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property name_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property code_hmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_hm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property code_tColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_t
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property name_tColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_t
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property code_htColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_ht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property code_aColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_a
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property code_shColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_sh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property code_bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_b
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property code_daColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_da
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property code_dyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_dy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property code_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_t2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property name_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_t2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public ReadOnly Property code_h_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_h_t2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As serch_hasab_tafrig_tafzelRow
            Get
                Return CType(Me.Rows(index),serch_hasab_tafrig_tafzelRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event serch_hasab_tafrig_tafzelRowChanging As serch_hasab_tafrig_tafzelRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event serch_hasab_tafrig_tafzelRowChanged As serch_hasab_tafrig_tafzelRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event serch_hasab_tafrig_tafzelRowDeleting As serch_hasab_tafrig_tafzelRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event serch_hasab_tafrig_tafzelRowDeleted As serch_hasab_tafrig_tafzelRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Overloads Sub Addserch_hasab_tafrig_tafzelRow(ByVal row As serch_hasab_tafrig_tafzelRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Overloads Function Addserch_hasab_tafrig_tafzelRow( _
                    ByVal salmali As Integer,  _
                    ByVal code_g As Integer,  _
                    ByVal name_g As String,  _
                    ByVal code_k As Integer,  _
                    ByVal name_k As String,  _
                    ByVal code_hk As String,  _
                    ByVal code_m As Integer,  _
                    ByVal name_m As String,  _
                    ByVal code_hm As String,  _
                    ByVal code_t As Integer,  _
                    ByVal name_t As String,  _
                    ByVal code_ht As String,  _
                    ByVal code_a As String,  _
                    ByVal code_sh As String,  _
                    ByVal code_b As String,  _
                    ByVal code_da As String,  _
                    ByVal code_dy As String,  _
                    ByVal code_t2 As Integer,  _
                    ByVal name_t2 As String,  _
                    ByVal code_h_t2 As String) As serch_hasab_tafrig_tafzelRow
            Dim serch_hasab_tafrig_tafzelRowClass As serch_hasab_tafrig_tafzelRow = CType(Me.NewRow,serch_hasab_tafrig_tafzelRow)
            Dim columnValuesArray() As Object = New Object() {salmali, code_g, name_g, code_k, name_k, code_hk, code_m, name_m, code_hm, code_t, name_t, code_ht, code_a, code_sh, code_b, code_da, code_dy, code_t2, name_t2, code_h_t2}
            serch_hasab_tafrig_tafzelRowClass.ItemArray = columnValuesArray
            Me.Rows.Add(serch_hasab_tafrig_tafzelRowClass)
            Return serch_hasab_tafrig_tafzelRowClass
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As serch_hasab_tafrig_tafzelDataTable = CType(MyBase.Clone,serch_hasab_tafrig_tafzelDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New serch_hasab_tafrig_tafzelDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnsalmali = MyBase.Columns("salmali")
            Me.columncode_g = MyBase.Columns("code_g")
            Me.columnname_g = MyBase.Columns("name_g")
            Me.columncode_k = MyBase.Columns("code_k")
            Me.columnname_k = MyBase.Columns("name_k")
            Me.columncode_hk = MyBase.Columns("code_hk")
            Me.columncode_m = MyBase.Columns("code_m")
            Me.columnname_m = MyBase.Columns("name_m")
            Me.columncode_hm = MyBase.Columns("code_hm")
            Me.columncode_t = MyBase.Columns("code_t")
            Me.columnname_t = MyBase.Columns("name_t")
            Me.columncode_ht = MyBase.Columns("code_ht")
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columncode_t2 = MyBase.Columns("code_t2")
            Me.columnname_t2 = MyBase.Columns("name_t2")
            Me.columncode_h_t2 = MyBase.Columns("code_h_t2")
        End Sub
        
    End Class
    
End Class
