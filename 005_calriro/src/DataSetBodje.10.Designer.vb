Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tafrig_bodje_9DataTable
        Inherits Global.System.Data.TypedTableBase(Of tafrig_bodje_9Row)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tafrig_bodje_9Row(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tafrig_bodje_9Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tafrig_bodje_9RowChanged(Me, New tafrig_bodje_9RowChangeEvent(CType(e.Row,tafrig_bodje_9Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tafrig_bodje_9RowChanging(Me, New tafrig_bodje_9RowChangeEvent(CType(e.Row,tafrig_bodje_9Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tafrig_bodje_9RowDeleted(Me, New tafrig_bodje_9RowChangeEvent(CType(e.Row,tafrig_bodje_9Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tafrig_bodje_9RowDeleting(Me, New tafrig_bodje_9RowChangeEvent(CType(e.Row,tafrig_bodje_9Row), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removetafrig_bodje_9Row(ByVal row As tafrig_bodje_9Row)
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
            attribute2.FixedValue = "tafrig_bodje_9DataTable"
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
    Partial Public Class tafrig_bodje_10DataTable
        Inherits Global.System.Data.TypedTableBase(Of tafrig_bodje_10Row)
        
        Private columncode_g As Global.System.Data.DataColumn
        
        Private columncode_k As Global.System.Data.DataColumn
        
        Private columncode_m As Global.System.Data.DataColumn
        
        Private columncode_t As Global.System.Data.DataColumn
        
        Private columncode_t2 As Global.System.Data.DataColumn
        
        Private columncode_hk As Global.System.Data.DataColumn
        
        Private columnname_k As Global.System.Data.DataColumn
        
        Private columncode_hm As Global.System.Data.DataColumn
        
        Private columnname_m As Global.System.Data.DataColumn
        
        Private columncode_ht As Global.System.Data.DataColumn
        
        Private columnname_t As Global.System.Data.DataColumn
        
        Private columncode_h_t2 As Global.System.Data.DataColumn
        
        Private columnname_t2 As Global.System.Data.DataColumn
        
        Private columnsahme_etabarat_jari As Global.System.Data.DataColumn
        
        Private columnsahme_etabarat_omrani As Global.System.Data.DataColumn
        
        Private columnmab_boje_p As Global.System.Data.DataColumn
        
        Private columnmab_boje_m As Global.System.Data.DataColumn
        
        Private columnmab_boje_motamem_p As Global.System.Data.DataColumn
        
        Private columnmab_boje_motamem As Global.System.Data.DataColumn
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columncode_gv As Global.System.Data.DataColumn
        
        Private columncode_zv As Global.System.Data.DataColumn
        
        Private columncode_m1 As Global.System.Data.DataColumn
        
        Private columncode_m2 As Global.System.Data.DataColumn
        
        Private columncode_m3 As Global.System.Data.DataColumn
        
        Private columncode_hv As Global.System.Data.DataColumn
        
        Private columnname_hv As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tafrig_bodje_10"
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_h_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_h_t2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_t2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sahme_etabarat_jariColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsahme_etabarat_jari
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sahme_etabarat_omraniColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsahme_etabarat_omrani
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_boje_pColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_boje_p
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_boje_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_boje_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_boje_motamem_pColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_boje_motamem_p
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_boje_motamemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_boje_motamem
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
        Public ReadOnly Property code_gvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_gv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_zvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_zv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_m1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_m1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_m2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_m2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_m3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_m3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_hvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_hv
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_hvColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_hv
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tafrig_bodje_10Row
            Get
                Return CType(Me.Rows(index),tafrig_bodje_10Row)
            End Get
        End Property
        
        Public Event tafrig_bodje_10RowChanging As tafrig_bodje_10RowChangeEventHandler
        
        Public Event tafrig_bodje_10RowChanged As tafrig_bodje_10RowChangeEventHandler
        
        Public Event tafrig_bodje_10RowDeleting As tafrig_bodje_10RowChangeEventHandler
        
        Public Event tafrig_bodje_10RowDeleted As tafrig_bodje_10RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addtafrig_bodje_10Row(ByVal row As tafrig_bodje_10Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addtafrig_bodje_10Row( _
                    ByVal code_g As Integer,  _
                    ByVal code_k As Integer,  _
                    ByVal code_m As Integer,  _
                    ByVal code_t As Integer,  _
                    ByVal code_t2 As Integer,  _
                    ByVal code_hk As String,  _
                    ByVal name_k As String,  _
                    ByVal code_hm As String,  _
                    ByVal name_m As String,  _
                    ByVal code_ht As String,  _
                    ByVal name_t As String,  _
                    ByVal code_h_t2 As String,  _
                    ByVal name_t2 As String,  _
                    ByVal sahme_etabarat_jari As Decimal,  _
                    ByVal sahme_etabarat_omrani As Decimal,  _
                    ByVal mab_boje_p As Decimal,  _
                    ByVal mab_boje_m As Decimal,  _
                    ByVal mab_boje_motamem_p As Decimal,  _
                    ByVal mab_boje_motamem As Decimal,  _
                    ByVal code_a As String,  _
                    ByVal code_sh As String,  _
                    ByVal code_b As String,  _
                    ByVal code_da As String,  _
                    ByVal code_dy As String,  _
                    ByVal code_gv As Short,  _
                    ByVal code_zv As Short,  _
                    ByVal code_m1 As Short,  _
                    ByVal code_m2 As Short,  _
                    ByVal code_m3 As Short,  _
                    ByVal code_hv As String,  _
                    ByVal name_hv As String) As tafrig_bodje_10Row
            Dim rowtafrig_bodje_10Row As tafrig_bodje_10Row = CType(Me.NewRow,tafrig_bodje_10Row)
            Dim columnValuesArray() As Object = New Object() {code_g, code_k, code_m, code_t, code_t2, code_hk, name_k, code_hm, name_m, code_ht, name_t, code_h_t2, name_t2, sahme_etabarat_jari, sahme_etabarat_omrani, mab_boje_p, mab_boje_m, mab_boje_motamem_p, mab_boje_motamem, code_a, code_sh, code_b, code_da, code_dy, code_gv, code_zv, code_m1, code_m2, code_m3, code_hv, name_hv}
            rowtafrig_bodje_10Row.ItemArray = columnValuesArray
            Me.Rows.Add(rowtafrig_bodje_10Row)
            Return rowtafrig_bodje_10Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tafrig_bodje_10DataTable = CType(MyBase.Clone,tafrig_bodje_10DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tafrig_bodje_10DataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columncode_g = MyBase.Columns("code_g")
            Me.columncode_k = MyBase.Columns("code_k")
            Me.columncode_m = MyBase.Columns("code_m")
            Me.columncode_t = MyBase.Columns("code_t")
            Me.columncode_t2 = MyBase.Columns("code_t2")
            Me.columncode_hk = MyBase.Columns("code_hk")
            Me.columnname_k = MyBase.Columns("name_k")
            Me.columncode_hm = MyBase.Columns("code_hm")
            Me.columnname_m = MyBase.Columns("name_m")
            Me.columncode_ht = MyBase.Columns("code_ht")
            Me.columnname_t = MyBase.Columns("name_t")
            Me.columncode_h_t2 = MyBase.Columns("code_h_t2")
            Me.columnname_t2 = MyBase.Columns("name_t2")
            Me.columnsahme_etabarat_jari = MyBase.Columns("sahme_etabarat_jari")
            Me.columnsahme_etabarat_omrani = MyBase.Columns("sahme_etabarat_omrani")
            Me.columnmab_boje_p = MyBase.Columns("mab_boje_p")
            Me.columnmab_boje_m = MyBase.Columns("mab_boje_m")
            Me.columnmab_boje_motamem_p = MyBase.Columns("mab_boje_motamem_p")
            Me.columnmab_boje_motamem = MyBase.Columns("mab_boje_motamem")
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columncode_gv = MyBase.Columns("code_gv")
            Me.columncode_zv = MyBase.Columns("code_zv")
            Me.columncode_m1 = MyBase.Columns("code_m1")
            Me.columncode_m2 = MyBase.Columns("code_m2")
            Me.columncode_m3 = MyBase.Columns("code_m3")
            Me.columncode_hv = MyBase.Columns("code_hv")
            Me.columnname_hv = MyBase.Columns("name_hv")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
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
            Me.columncode_h_t2 = New Global.System.Data.DataColumn("code_h_t2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_h_t2)
            Me.columnname_t2 = New Global.System.Data.DataColumn("name_t2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_t2)
            Me.columnsahme_etabarat_jari = New Global.System.Data.DataColumn("sahme_etabarat_jari", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsahme_etabarat_jari)
            Me.columnsahme_etabarat_omrani = New Global.System.Data.DataColumn("sahme_etabarat_omrani", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsahme_etabarat_omrani)
            Me.columnmab_boje_p = New Global.System.Data.DataColumn("mab_boje_p", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_boje_p)
            Me.columnmab_boje_m = New Global.System.Data.DataColumn("mab_boje_m", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_boje_m)
            Me.columnmab_boje_motamem_p = New Global.System.Data.DataColumn("mab_boje_motamem_p", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_boje_motamem_p)
            Me.columnmab_boje_motamem = New Global.System.Data.DataColumn("mab_boje_motamem", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_boje_motamem)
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
            Me.columncode_gv = New Global.System.Data.DataColumn("code_gv", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_gv)
            Me.columncode_zv = New Global.System.Data.DataColumn("code_zv", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_zv)
            Me.columncode_m1 = New Global.System.Data.DataColumn("code_m1", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m1)
            Me.columncode_m2 = New Global.System.Data.DataColumn("code_m2", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m2)
            Me.columncode_m3 = New Global.System.Data.DataColumn("code_m3", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m3)
            Me.columncode_hv = New Global.System.Data.DataColumn("code_hv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hv)
            Me.columnname_hv = New Global.System.Data.DataColumn("name_hv", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_hv)
            Me.columncode_hk.MaxLength = 20
            Me.columnname_k.MaxLength = 200
            Me.columncode_hm.MaxLength = 20
            Me.columnname_m.MaxLength = 200
            Me.columncode_ht.MaxLength = 20
            Me.columnname_t.MaxLength = 200
            Me.columncode_h_t2.MaxLength = 20
            Me.columnname_t2.MaxLength = 200
            Me.columnsahme_etabarat_jari.ReadOnly = true
            Me.columnsahme_etabarat_omrani.ReadOnly = true
            Me.columnmab_boje_p.ReadOnly = true
            Me.columnmab_boje_m.ReadOnly = true
            Me.columnmab_boje_motamem_p.ReadOnly = true
            Me.columnmab_boje_motamem.ReadOnly = true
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
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newtafrig_bodje_10Row() As tafrig_bodje_10Row
            Return CType(Me.NewRow,tafrig_bodje_10Row)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tafrig_bodje_10Row(builder)
        End Function
        
    End Class
    
End Class
