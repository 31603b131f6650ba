Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class budje_pishnahadi_hazinejari_showDataTable
        Inherits Global.System.Data.TypedTableBase(Of budje_pishnahadi_hazinejari_showRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent budje_pishnahadi_hazinejari_showRowDeleted(Me, New budje_pishnahadi_hazinejari_showRowChangeEvent(CType(e.Row,budje_pishnahadi_hazinejari_showRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent budje_pishnahadi_hazinejari_showRowDeleting(Me, New budje_pishnahadi_hazinejari_showRowChangeEvent(CType(e.Row,budje_pishnahadi_hazinejari_showRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removebudje_pishnahadi_hazinejari_showRow(ByVal row As budje_pishnahadi_hazinejari_showRow)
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
            attribute2.FixedValue = "budje_pishnahadi_hazinejari_showDataTable"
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
    Partial Public Class budje_baravard_eatabarat_jari_showDataTable
        Inherits Global.System.Data.TypedTableBase(Of budje_baravard_eatabarat_jari_showRow)
        
        Private columnsalmali As Global.System.Data.DataColumn
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columncode_g As Global.System.Data.DataColumn
        
        Private columncode_m As Global.System.Data.DataColumn
        
        Private columncode_t As Global.System.Data.DataColumn
        
        Private columncode_hm As Global.System.Data.DataColumn
        
        Private columnname_m As Global.System.Data.DataColumn
        
        Private columncode_ht As Global.System.Data.DataColumn
        
        Private columnname_t As Global.System.Data.DataColumn
        
        Private columnmab_pishnadi_e As Global.System.Data.DataColumn
        
        Private columnmab_mosavab_e As Global.System.Data.DataColumn
        
        Private columnmab_motamem_p_e As Global.System.Data.DataColumn
        
        Private columnmab_motamem_e As Global.System.Data.DataColumn
        
        Private columnmab_pishnadi_r As Global.System.Data.DataColumn
        
        Private columnmab_mosavab_r As Global.System.Data.DataColumn
        
        Private columnmab_motamem_p_r As Global.System.Data.DataColumn
        
        Private columnmab_motamem_r As Global.System.Data.DataColumn
        
        Private columncode_t2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "budje_baravard_eatabarat_jari_show"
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
        Public ReadOnly Property code_gColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_g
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_pishnadi_eColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_pishnadi_e
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_mosavab_eColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_mosavab_e
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_motamem_p_eColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_motamem_p_e
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_motamem_eColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_motamem_e
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_pishnadi_rColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_pishnadi_r
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_mosavab_rColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_mosavab_r
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_motamem_p_rColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_motamem_p_r
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_motamem_rColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_motamem_r
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_t2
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As budje_baravard_eatabarat_jari_showRow
            Get
                Return CType(Me.Rows(index),budje_baravard_eatabarat_jari_showRow)
            End Get
        End Property
        
        Public Event budje_baravard_eatabarat_jari_showRowChanging As budje_baravard_eatabarat_jari_showRowChangeEventHandler
        
        Public Event budje_baravard_eatabarat_jari_showRowChanged As budje_baravard_eatabarat_jari_showRowChangeEventHandler
        
        Public Event budje_baravard_eatabarat_jari_showRowDeleting As budje_baravard_eatabarat_jari_showRowChangeEventHandler
        
        Public Event budje_baravard_eatabarat_jari_showRowDeleted As budje_baravard_eatabarat_jari_showRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addbudje_baravard_eatabarat_jari_showRow(ByVal row As budje_baravard_eatabarat_jari_showRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addbudje_baravard_eatabarat_jari_showRow(ByVal salmali As Integer, ByVal code_a As String, ByVal code_sh As String, ByVal code_b As String, ByVal code_da As String, ByVal code_dy As String, ByVal code_g As Integer, ByVal code_m As Integer, ByVal code_t As Integer, ByVal code_hm As String, ByVal name_m As String, ByVal code_ht As String, ByVal name_t As String, ByVal mab_pishnadi_e As Decimal, ByVal mab_mosavab_e As Decimal, ByVal mab_motamem_p_e As Decimal, ByVal mab_motamem_e As Decimal, ByVal mab_pishnadi_r As Decimal, ByVal mab_mosavab_r As Decimal, ByVal mab_motamem_p_r As Decimal, ByVal mab_motamem_r As Decimal, ByVal code_t2 As Integer) As budje_baravard_eatabarat_jari_showRow
            Dim rowbudje_baravard_eatabarat_jari_showRow As budje_baravard_eatabarat_jari_showRow = CType(Me.NewRow,budje_baravard_eatabarat_jari_showRow)
            Dim columnValuesArray() As Object = New Object() {salmali, code_a, code_sh, code_b, code_da, code_dy, code_g, code_m, code_t, code_hm, name_m, code_ht, name_t, mab_pishnadi_e, mab_mosavab_e, mab_motamem_p_e, mab_motamem_e, mab_pishnadi_r, mab_mosavab_r, mab_motamem_p_r, mab_motamem_r, code_t2}
            rowbudje_baravard_eatabarat_jari_showRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowbudje_baravard_eatabarat_jari_showRow)
            Return rowbudje_baravard_eatabarat_jari_showRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As budje_baravard_eatabarat_jari_showDataTable = CType(MyBase.Clone,budje_baravard_eatabarat_jari_showDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New budje_baravard_eatabarat_jari_showDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnsalmali = MyBase.Columns("salmali")
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columncode_g = MyBase.Columns("code_g")
            Me.columncode_m = MyBase.Columns("code_m")
            Me.columncode_t = MyBase.Columns("code_t")
            Me.columncode_hm = MyBase.Columns("code_hm")
            Me.columnname_m = MyBase.Columns("name_m")
            Me.columncode_ht = MyBase.Columns("code_ht")
            Me.columnname_t = MyBase.Columns("name_t")
            Me.columnmab_pishnadi_e = MyBase.Columns("mab_pishnadi_e")
            Me.columnmab_mosavab_e = MyBase.Columns("mab_mosavab_e")
            Me.columnmab_motamem_p_e = MyBase.Columns("mab_motamem_p_e")
            Me.columnmab_motamem_e = MyBase.Columns("mab_motamem_e")
            Me.columnmab_pishnadi_r = MyBase.Columns("mab_pishnadi_r")
            Me.columnmab_mosavab_r = MyBase.Columns("mab_mosavab_r")
            Me.columnmab_motamem_p_r = MyBase.Columns("mab_motamem_p_r")
            Me.columnmab_motamem_r = MyBase.Columns("mab_motamem_r")
            Me.columncode_t2 = MyBase.Columns("code_t2")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnsalmali = New Global.System.Data.DataColumn("salmali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsalmali)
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
            Me.columncode_g = New Global.System.Data.DataColumn("code_g", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_g)
            Me.columncode_m = New Global.System.Data.DataColumn("code_m", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m)
            Me.columncode_t = New Global.System.Data.DataColumn("code_t", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t)
            Me.columncode_hm = New Global.System.Data.DataColumn("code_hm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hm)
            Me.columnname_m = New Global.System.Data.DataColumn("name_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_m)
            Me.columncode_ht = New Global.System.Data.DataColumn("code_ht", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_ht)
            Me.columnname_t = New Global.System.Data.DataColumn("name_t", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_t)
            Me.columnmab_pishnadi_e = New Global.System.Data.DataColumn("mab_pishnadi_e", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_pishnadi_e)
            Me.columnmab_mosavab_e = New Global.System.Data.DataColumn("mab_mosavab_e", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_mosavab_e)
            Me.columnmab_motamem_p_e = New Global.System.Data.DataColumn("mab_motamem_p_e", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_motamem_p_e)
            Me.columnmab_motamem_e = New Global.System.Data.DataColumn("mab_motamem_e", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_motamem_e)
            Me.columnmab_pishnadi_r = New Global.System.Data.DataColumn("mab_pishnadi_r", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_pishnadi_r)
            Me.columnmab_mosavab_r = New Global.System.Data.DataColumn("mab_mosavab_r", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_mosavab_r)
            Me.columnmab_motamem_p_r = New Global.System.Data.DataColumn("mab_motamem_p_r", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_motamem_p_r)
            Me.columnmab_motamem_r = New Global.System.Data.DataColumn("mab_motamem_r", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_motamem_r)
            Me.columncode_t2 = New Global.System.Data.DataColumn("code_t2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t2)
            Me.columnsalmali.ReadOnly = true
            Me.columncode_a.ReadOnly = true
            Me.columncode_a.MaxLength = 10
            Me.columncode_sh.ReadOnly = true
            Me.columncode_sh.MaxLength = 10
            Me.columncode_b.ReadOnly = true
            Me.columncode_b.MaxLength = 10
            Me.columncode_da.ReadOnly = true
            Me.columncode_da.MaxLength = 10
            Me.columncode_dy.ReadOnly = true
            Me.columncode_dy.MaxLength = 10
            Me.columncode_g.ReadOnly = true
            Me.columncode_m.ReadOnly = true
            Me.columncode_t.ReadOnly = true
            Me.columncode_hm.ReadOnly = true
            Me.columncode_hm.MaxLength = 15
            Me.columnname_m.ReadOnly = true
            Me.columnname_m.MaxLength = 250
            Me.columncode_ht.ReadOnly = true
            Me.columncode_ht.MaxLength = 15
            Me.columnname_t.ReadOnly = true
            Me.columnname_t.MaxLength = 150
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newbudje_baravard_eatabarat_jari_showRow() As budje_baravard_eatabarat_jari_showRow
            Return CType(Me.NewRow,budje_baravard_eatabarat_jari_showRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New budje_baravard_eatabarat_jari_showRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(budje_baravard_eatabarat_jari_showRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent budje_baravard_eatabarat_jari_showRowChanged(Me, New budje_baravard_eatabarat_jari_showRowChangeEvent(CType(e.Row,budje_baravard_eatabarat_jari_showRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent budje_baravard_eatabarat_jari_showRowChanging(Me, New budje_baravard_eatabarat_jari_showRowChangeEvent(CType(e.Row,budje_baravard_eatabarat_jari_showRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent budje_baravard_eatabarat_jari_showRowDeleted(Me, New budje_baravard_eatabarat_jari_showRowChangeEvent(CType(e.Row,budje_baravard_eatabarat_jari_showRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent budje_baravard_eatabarat_jari_showRowDeleting(Me, New budje_baravard_eatabarat_jari_showRowChangeEvent(CType(e.Row,budje_baravard_eatabarat_jari_showRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removebudje_baravard_eatabarat_jari_showRow(ByVal row As budje_baravard_eatabarat_jari_showRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
