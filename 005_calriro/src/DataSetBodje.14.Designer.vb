Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class show_moror_dasta_chekDataTable
        Inherits Global.System.Data.TypedTableBase(Of show_moror_dasta_chekRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnsalmali = New Global.System.Data.DataColumn("salmali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsalmali)
            Me.columncode_hb = New Global.System.Data.DataColumn("code_hb", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hb)
            Me.columnname_hb = New Global.System.Data.DataColumn("name_hb", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_hb)
            Me.columncode_gb = New Global.System.Data.DataColumn("code_gb", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_gb)
            Me.columncode_kb = New Global.System.Data.DataColumn("code_kb", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_kb)
            Me.columncode_mb = New Global.System.Data.DataColumn("code_mb", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_mb)
            Me.columncode_tb = New Global.System.Data.DataColumn("code_tb", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_tb)
            Me.columncode_d = New Global.System.Data.DataColumn("code_d", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_d)
            Me.columnname_d = New Global.System.Data.DataColumn("name_d", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_d)
            Me.columnmablag = New Global.System.Data.DataColumn("mablag", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmablag)
            Me.columndate_ch = New Global.System.Data.DataColumn("date_ch", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_ch)
            Me.columnvazeat = New Global.System.Data.DataColumn("vazeat", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvazeat)
            Me.columncode_dar = New Global.System.Data.DataColumn("code_dar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_dar)
            Me.columnname_dar = New Global.System.Data.DataColumn("name_dar", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_dar)
            Me.columncode_g_dar = New Global.System.Data.DataColumn("code_g_dar", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_g_dar)
            Me.columncode_k_dar = New Global.System.Data.DataColumn("code_k_dar", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_k_dar)
            Me.columncode_m_dar = New Global.System.Data.DataColumn("code_m_dar", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m_dar)
            Me.columncode_t_dar = New Global.System.Data.DataColumn("code_t_dar", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t_dar)
            Me.columnsh_chek = New Global.System.Data.DataColumn("sh_chek", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsh_chek)
            Me.columnr = New Global.System.Data.DataColumn("r", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnr)
            Me.columncode_s = New Global.System.Data.DataColumn("code_s", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_s)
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
            Me.columncode_t2b = New Global.System.Data.DataColumn("code_t2b", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t2b)
            Me.columncode_v = New Global.System.Data.DataColumn("code_v", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_v)
            Me.columnname_v = New Global.System.Data.DataColumn("name_v", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_v)
            Me.columnvagh = New Global.System.Data.DataColumn("vagh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvagh)
            Me.columnmablagd = New Global.System.Data.DataColumn("mablagd", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmablagd)
            Me.columndate_chd = New Global.System.Data.DataColumn("date_chd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndate_chd)
            Me.columnbabatd = New Global.System.Data.DataColumn("babatd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbabatd)
            Me.columndaryaftkonandehh = New Global.System.Data.DataColumn("daryaftkonandehh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndaryaftkonandehh)
            Me.columnvazeatd = New Global.System.Data.DataColumn("vazeatd", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvazeatd)
            Me.columnsalmali.AllowDBNull = false
            Me.columncode_hb.MaxLength = 20
            Me.columnname_hb.MaxLength = 300
            Me.columncode_gb.AllowDBNull = false
            Me.columncode_kb.AllowDBNull = false
            Me.columncode_mb.AllowDBNull = false
            Me.columncode_tb.AllowDBNull = false
            Me.columncode_d.AllowDBNull = false
            Me.columnname_d.MaxLength = 300
            Me.columndate_ch.MaxLength = 10
            Me.columnvazeat.MaxLength = 20
            Me.columncode_dar.MaxLength = 20
            Me.columnname_dar.MaxLength = 150
            Me.columnsh_chek.AllowDBNull = false
            Me.columnr.AllowDBNull = false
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
            Me.columncode_t2b.AllowDBNull = false
            Me.columncode_v.ReadOnly = true
            Me.columncode_v.MaxLength = 20
            Me.columnname_v.MaxLength = 150
            Me.columnvagh.MaxLength = 150
            Me.columndate_chd.MaxLength = 10
            Me.columnbabatd.MaxLength = 300
            Me.columndaryaftkonandehh.MaxLength = 300
            Me.columnvazeatd.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newshow_moror_dasta_chekRow() As show_moror_dasta_chekRow
            Return CType(Me.NewRow,show_moror_dasta_chekRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New show_moror_dasta_chekRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(show_moror_dasta_chekRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent show_moror_dasta_chekRowChanged(Me, New show_moror_dasta_chekRowChangeEvent(CType(e.Row,show_moror_dasta_chekRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent show_moror_dasta_chekRowChanging(Me, New show_moror_dasta_chekRowChangeEvent(CType(e.Row,show_moror_dasta_chekRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent show_moror_dasta_chekRowDeleted(Me, New show_moror_dasta_chekRowChangeEvent(CType(e.Row,show_moror_dasta_chekRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent show_moror_dasta_chekRowDeleting(Me, New show_moror_dasta_chekRowChangeEvent(CType(e.Row,show_moror_dasta_chekRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removeshow_moror_dasta_chekRow(ByVal row As show_moror_dasta_chekRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DataSetBodje = New DataSetBodje()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "show_moror_dasta_chekDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class DehTabagebandiDataTable
        Inherits Global.System.Data.TypedTableBase(Of DehTabagebandiRow)
        
        Private columnc1 As Global.System.Data.DataColumn
        
        Private columnn1 As Global.System.Data.DataColumn
        
        Private columnc2 As Global.System.Data.DataColumn
        
        Private columnn2 As Global.System.Data.DataColumn
        
        Private columnc3 As Global.System.Data.DataColumn
        
        Private columnn3 As Global.System.Data.DataColumn
        
        Private columnm1 As Global.System.Data.DataColumn
        
        Private columnm3 As Global.System.Data.DataColumn
        
        Private columnh1 As Global.System.Data.DataColumn
        
        Private columnh2 As Global.System.Data.DataColumn
        
        Private columnh3 As Global.System.Data.DataColumn
        
        Private columnh4 As Global.System.Data.DataColumn
        
        Private columnh5 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DehTabagebandi"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property c1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnc1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property n1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnn1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property c2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnc2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property n2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnn2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property c3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnc3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property n3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnn3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property m1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnm1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property m3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnm3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property h1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnh1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property h2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnh2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property h3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnh3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property h4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnh4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property h5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnh5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As DehTabagebandiRow
            Get
                Return CType(Me.Rows(index),DehTabagebandiRow)
            End Get
        End Property
        
        Public Event DehTabagebandiRowChanging As DehTabagebandiRowChangeEventHandler
        
        Public Event DehTabagebandiRowChanged As DehTabagebandiRowChangeEventHandler
        
        Public Event DehTabagebandiRowDeleting As DehTabagebandiRowChangeEventHandler
        
        Public Event DehTabagebandiRowDeleted As DehTabagebandiRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddDehTabagebandiRow(ByVal row As DehTabagebandiRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddDehTabagebandiRow(ByVal c1 As String, ByVal n1 As String, ByVal c2 As String, ByVal n2 As String, ByVal c3 As String, ByVal n3 As String, ByVal m1 As Decimal, ByVal m3 As Decimal, ByVal h1 As Short, ByVal h2 As Short, ByVal h3 As Short, ByVal h4 As Short, ByVal h5 As Short) As DehTabagebandiRow
            Dim rowDehTabagebandiRow As DehTabagebandiRow = CType(Me.NewRow,DehTabagebandiRow)
            Dim columnValuesArray() As Object = New Object() {c1, n1, c2, n2, c3, n3, m1, m3, h1, h2, h3, h4, h5}
            rowDehTabagebandiRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDehTabagebandiRow)
            Return rowDehTabagebandiRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DehTabagebandiDataTable = CType(MyBase.Clone,DehTabagebandiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DehTabagebandiDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnc1 = MyBase.Columns("c1")
            Me.columnn1 = MyBase.Columns("n1")
            Me.columnc2 = MyBase.Columns("c2")
            Me.columnn2 = MyBase.Columns("n2")
            Me.columnc3 = MyBase.Columns("c3")
            Me.columnn3 = MyBase.Columns("n3")
            Me.columnm1 = MyBase.Columns("m1")
            Me.columnm3 = MyBase.Columns("m3")
            Me.columnh1 = MyBase.Columns("h1")
            Me.columnh2 = MyBase.Columns("h2")
            Me.columnh3 = MyBase.Columns("h3")
            Me.columnh4 = MyBase.Columns("h4")
            Me.columnh5 = MyBase.Columns("h5")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnc1 = New Global.System.Data.DataColumn("c1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnc1)
            Me.columnn1 = New Global.System.Data.DataColumn("n1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnn1)
            Me.columnc2 = New Global.System.Data.DataColumn("c2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnc2)
            Me.columnn2 = New Global.System.Data.DataColumn("n2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnn2)
            Me.columnc3 = New Global.System.Data.DataColumn("c3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnc3)
            Me.columnn3 = New Global.System.Data.DataColumn("n3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnn3)
            Me.columnm1 = New Global.System.Data.DataColumn("m1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm1)
            Me.columnm3 = New Global.System.Data.DataColumn("m3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnm3)
            Me.columnh1 = New Global.System.Data.DataColumn("h1", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnh1)
            Me.columnh2 = New Global.System.Data.DataColumn("h2", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnh2)
            Me.columnh3 = New Global.System.Data.DataColumn("h3", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnh3)
            Me.columnh4 = New Global.System.Data.DataColumn("h4", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnh4)
            Me.columnh5 = New Global.System.Data.DataColumn("h5", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnh5)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewDehTabagebandiRow() As DehTabagebandiRow
            Return CType(Me.NewRow,DehTabagebandiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DehTabagebandiRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DehTabagebandiRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DehTabagebandiRowChanged(Me, New DehTabagebandiRowChangeEvent(CType(e.Row,DehTabagebandiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DehTabagebandiRowChanging(Me, New DehTabagebandiRowChangeEvent(CType(e.Row,DehTabagebandiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DehTabagebandiRowDeleted(Me, New DehTabagebandiRowChangeEvent(CType(e.Row,DehTabagebandiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DehTabagebandiRowDeleting(Me, New DehTabagebandiRowChangeEvent(CType(e.Row,DehTabagebandiRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveDehTabagebandiRow(ByVal row As DehTabagebandiRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
