Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class budje_pishnahadi_daramad_showDataTable
        Inherits Global.System.Data.TypedTableBase(Of budje_pishnahadi_daramad_showRow)
        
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
            attribute2.FixedValue = "budje_pishnahadi_daramad_showDataTable"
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
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class budje_pishnahadi_hazinejari_showDataTable
        Inherits Global.System.Data.TypedTableBase(Of budje_pishnahadi_hazinejari_showRow)
        
        Private columnsalmali As Global.System.Data.DataColumn
        
        Private columncode_g As Global.System.Data.DataColumn
        
        Private columncode_k As Global.System.Data.DataColumn
        
        Private columncode_m As Global.System.Data.DataColumn
        
        Private columncode_t As Global.System.Data.DataColumn
        
        Private columncode_t2 As Global.System.Data.DataColumn
        
        Private columnname_t2 As Global.System.Data.DataColumn
        
        Private columncode_h As Global.System.Data.DataColumn
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columng_fahal As Global.System.Data.DataColumn
        
        Private columntadad_g_salmagabl As Global.System.Data.DataColumn
        
        Private columnmab_g_salmagabl As Global.System.Data.DataColumn
        
        Private columntadad_mosavab_salgab As Global.System.Data.DataColumn
        
        Private columnmab_mosavab_salgabl As Global.System.Data.DataColumn
        
        Private columntadad_pishnadi As Global.System.Data.DataColumn
        
        Private columnmab_pishnadi As Global.System.Data.DataColumn
        
        Private columntadad_mosavab As Global.System.Data.DataColumn
        
        Private columnmab_mosavab As Global.System.Data.DataColumn
        
        Private columntadad_motamem As Global.System.Data.DataColumn
        
        Private columnmab_motamem As Global.System.Data.DataColumn
        
        Private columntadad_motamem_p As Global.System.Data.DataColumn
        
        Private columnmab_motamem_p As Global.System.Data.DataColumn
        
        Private columncode_hk As Global.System.Data.DataColumn
        
        Private columnname_k As Global.System.Data.DataColumn
        
        Private columncode_hm As Global.System.Data.DataColumn
        
        Private columnname_m As Global.System.Data.DataColumn
        
        Private columncode_ht As Global.System.Data.DataColumn
        
        Private columnname_t As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "budje_pishnahadi_hazinejari_show"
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
        Public ReadOnly Property salmaliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsalmali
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
        Public ReadOnly Property code_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_t2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_t2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_hColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_h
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
        Public ReadOnly Property g_fahalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columng_fahal
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tadad_g_salmagablColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntadad_g_salmagabl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_g_salmagablColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_g_salmagabl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tadad_mosavab_salgabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntadad_mosavab_salgab
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_mosavab_salgablColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_mosavab_salgabl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tadad_pishnadiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntadad_pishnadi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_pishnadiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_pishnadi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tadad_mosavabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntadad_mosavab
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_mosavabColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_mosavab
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tadad_motamemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntadad_motamem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_motamemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_motamem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property tadad_motamem_pColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntadad_motamem_p
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_motamem_pColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_motamem_p
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_hkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_hk
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_kColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_k
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_hmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_hm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_htColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_ht
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_tColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_t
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As budje_pishnahadi_hazinejari_showRow
            Get
                Return CType(Me.Rows(index),budje_pishnahadi_hazinejari_showRow)
            End Get
        End Property
        
        Public Event budje_pishnahadi_hazinejari_showRowChanging As budje_pishnahadi_hazinejari_showRowChangeEventHandler
        
        Public Event budje_pishnahadi_hazinejari_showRowChanged As budje_pishnahadi_hazinejari_showRowChangeEventHandler
        
        Public Event budje_pishnahadi_hazinejari_showRowDeleting As budje_pishnahadi_hazinejari_showRowChangeEventHandler
        
        Public Event budje_pishnahadi_hazinejari_showRowDeleted As budje_pishnahadi_hazinejari_showRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addbudje_pishnahadi_hazinejari_showRow(ByVal row As budje_pishnahadi_hazinejari_showRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addbudje_pishnahadi_hazinejari_showRow( _
                    ByVal salmali As Integer,  _
                    ByVal code_g As Integer,  _
                    ByVal code_k As Integer,  _
                    ByVal code_m As Integer,  _
                    ByVal code_t As Integer,  _
                    ByVal code_t2 As Integer,  _
                    ByVal name_t2 As String,  _
                    ByVal code_h As String,  _
                    ByVal code_a As String,  _
                    ByVal code_sh As String,  _
                    ByVal code_b As String,  _
                    ByVal code_da As String,  _
                    ByVal code_dy As String,  _
                    ByVal g_fahal As String,  _
                    ByVal tadad_g_salmagabl As Decimal,  _
                    ByVal mab_g_salmagabl As Decimal,  _
                    ByVal tadad_mosavab_salgab As Decimal,  _
                    ByVal mab_mosavab_salgabl As Double,  _
                    ByVal tadad_pishnadi As Decimal,  _
                    ByVal mab_pishnadi As Decimal,  _
                    ByVal tadad_mosavab As Decimal,  _
                    ByVal mab_mosavab As Decimal,  _
                    ByVal tadad_motamem As Decimal,  _
                    ByVal mab_motamem As Decimal,  _
                    ByVal tadad_motamem_p As Decimal,  _
                    ByVal mab_motamem_p As Decimal,  _
                    ByVal code_hk As String,  _
                    ByVal name_k As String,  _
                    ByVal code_hm As String,  _
                    ByVal name_m As String,  _
                    ByVal code_ht As String,  _
                    ByVal name_t As String) As budje_pishnahadi_hazinejari_showRow
            Dim rowbudje_pishnahadi_hazinejari_showRow As budje_pishnahadi_hazinejari_showRow = CType(Me.NewRow,budje_pishnahadi_hazinejari_showRow)
            Dim columnValuesArray() As Object = New Object() {salmali, code_g, code_k, code_m, code_t, code_t2, name_t2, code_h, code_a, code_sh, code_b, code_da, code_dy, g_fahal, tadad_g_salmagabl, mab_g_salmagabl, tadad_mosavab_salgab, mab_mosavab_salgabl, tadad_pishnadi, mab_pishnadi, tadad_mosavab, mab_mosavab, tadad_motamem, mab_motamem, tadad_motamem_p, mab_motamem_p, code_hk, name_k, code_hm, name_m, code_ht, name_t}
            rowbudje_pishnahadi_hazinejari_showRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowbudje_pishnahadi_hazinejari_showRow)
            Return rowbudje_pishnahadi_hazinejari_showRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As budje_pishnahadi_hazinejari_showDataTable = CType(MyBase.Clone,budje_pishnahadi_hazinejari_showDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New budje_pishnahadi_hazinejari_showDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnsalmali = MyBase.Columns("salmali")
            Me.columncode_g = MyBase.Columns("code_g")
            Me.columncode_k = MyBase.Columns("code_k")
            Me.columncode_m = MyBase.Columns("code_m")
            Me.columncode_t = MyBase.Columns("code_t")
            Me.columncode_t2 = MyBase.Columns("code_t2")
            Me.columnname_t2 = MyBase.Columns("name_t2")
            Me.columncode_h = MyBase.Columns("code_h")
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columng_fahal = MyBase.Columns("g_fahal")
            Me.columntadad_g_salmagabl = MyBase.Columns("tadad_g_salmagabl")
            Me.columnmab_g_salmagabl = MyBase.Columns("mab_g_salmagabl")
            Me.columntadad_mosavab_salgab = MyBase.Columns("tadad_mosavab_salgab")
            Me.columnmab_mosavab_salgabl = MyBase.Columns("mab_mosavab_salgabl")
            Me.columntadad_pishnadi = MyBase.Columns("tadad_pishnadi")
            Me.columnmab_pishnadi = MyBase.Columns("mab_pishnadi")
            Me.columntadad_mosavab = MyBase.Columns("tadad_mosavab")
            Me.columnmab_mosavab = MyBase.Columns("mab_mosavab")
            Me.columntadad_motamem = MyBase.Columns("tadad_motamem")
            Me.columnmab_motamem = MyBase.Columns("mab_motamem")
            Me.columntadad_motamem_p = MyBase.Columns("tadad_motamem_p")
            Me.columnmab_motamem_p = MyBase.Columns("mab_motamem_p")
            Me.columncode_hk = MyBase.Columns("code_hk")
            Me.columnname_k = MyBase.Columns("name_k")
            Me.columncode_hm = MyBase.Columns("code_hm")
            Me.columnname_m = MyBase.Columns("name_m")
            Me.columncode_ht = MyBase.Columns("code_ht")
            Me.columnname_t = MyBase.Columns("name_t")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnsalmali = New Global.System.Data.DataColumn("salmali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsalmali)
            Me.columncode_g = New Global.System.Data.DataColumn("code_g", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_g)
            Me.columncode_k = New Global.System.Data.DataColumn("code_k", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_k)
            Me.columncode_m = New Global.System.Data.DataColumn("code_m", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m)
            Me.columncode_t = New Global.System.Data.DataColumn("code_t", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t)
            Me.columncode_t2 = New Global.System.Data.DataColumn("code_t2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t2)
            Me.columnname_t2 = New Global.System.Data.DataColumn("name_t2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_t2)
            Me.columncode_h = New Global.System.Data.DataColumn("code_h", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_h)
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
            Me.columng_fahal = New Global.System.Data.DataColumn("g_fahal", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columng_fahal)
            Me.columntadad_g_salmagabl = New Global.System.Data.DataColumn("tadad_g_salmagabl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntadad_g_salmagabl)
            Me.columnmab_g_salmagabl = New Global.System.Data.DataColumn("mab_g_salmagabl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_g_salmagabl)
            Me.columntadad_mosavab_salgab = New Global.System.Data.DataColumn("tadad_mosavab_salgab", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntadad_mosavab_salgab)
            Me.columnmab_mosavab_salgabl = New Global.System.Data.DataColumn("mab_mosavab_salgabl", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_mosavab_salgabl)
            Me.columntadad_pishnadi = New Global.System.Data.DataColumn("tadad_pishnadi", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntadad_pishnadi)
            Me.columnmab_pishnadi = New Global.System.Data.DataColumn("mab_pishnadi", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_pishnadi)
            Me.columntadad_mosavab = New Global.System.Data.DataColumn("tadad_mosavab", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntadad_mosavab)
            Me.columnmab_mosavab = New Global.System.Data.DataColumn("mab_mosavab", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_mosavab)
            Me.columntadad_motamem = New Global.System.Data.DataColumn("tadad_motamem", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntadad_motamem)
            Me.columnmab_motamem = New Global.System.Data.DataColumn("mab_motamem", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_motamem)
            Me.columntadad_motamem_p = New Global.System.Data.DataColumn("tadad_motamem_p", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntadad_motamem_p)
            Me.columnmab_motamem_p = New Global.System.Data.DataColumn("mab_motamem_p", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_motamem_p)
            Me.columncode_hk = New Global.System.Data.DataColumn("code_hk", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hk)
            Me.columnname_k = New Global.System.Data.DataColumn("name_k", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_k)
            Me.columncode_hm = New Global.System.Data.DataColumn("code_hm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hm)
            Me.columnname_m = New Global.System.Data.DataColumn("name_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_m)
            Me.columncode_ht = New Global.System.Data.DataColumn("code_ht", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_ht)
            Me.columnname_t = New Global.System.Data.DataColumn("name_t", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_t)
            Me.columncode_m.ReadOnly = true
            Me.columncode_t.ReadOnly = true
            Me.columncode_t2.ReadOnly = true
            Me.columnname_t2.MaxLength = 150
            Me.columncode_h.MaxLength = 15
            Me.columncode_a.MaxLength = 10
            Me.columncode_sh.MaxLength = 10
            Me.columncode_b.MaxLength = 10
            Me.columncode_da.MaxLength = 10
            Me.columncode_dy.MaxLength = 10
            Me.columng_fahal.ReadOnly = true
            Me.columng_fahal.MaxLength = 1
            Me.columncode_hk.MaxLength = 15
            Me.columnname_k.MaxLength = 250
            Me.columncode_hm.MaxLength = 15
            Me.columnname_m.MaxLength = 250
            Me.columncode_ht.MaxLength = 15
            Me.columnname_t.MaxLength = 150
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newbudje_pishnahadi_hazinejari_showRow() As budje_pishnahadi_hazinejari_showRow
            Return CType(Me.NewRow,budje_pishnahadi_hazinejari_showRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New budje_pishnahadi_hazinejari_showRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(budje_pishnahadi_hazinejari_showRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent budje_pishnahadi_hazinejari_showRowChanged(Me, New budje_pishnahadi_hazinejari_showRowChangeEvent(CType(e.Row,budje_pishnahadi_hazinejari_showRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent budje_pishnahadi_hazinejari_showRowChanging(Me, New budje_pishnahadi_hazinejari_showRowChangeEvent(CType(e.Row,budje_pishnahadi_hazinejari_showRow), e.Action))
        End Sub
        
    End Class
    
End Class
