Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class serch_hasabDataTable
        Inherits Global.System.Data.TypedTableBase(Of serch_hasabRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent serch_hasabRowDeleting(Me, New serch_hasabRowChangeEvent(CType(e.Row,serch_hasabRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removeserch_hasabRow(ByVal row As serch_hasabRow)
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
            attribute2.FixedValue = "serch_hasabDataTable"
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
    Partial Public Class tafrig_bodje_9DataTable
        Inherits Global.System.Data.TypedTableBase(Of tafrig_bodje_9Row)
        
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
        
        Private columnjam_vosoli As Global.System.Data.DataColumn
        
        Private columnmab_boje_p As Global.System.Data.DataColumn
        
        Private columnsahm_jari As Global.System.Data.DataColumn
        
        Private columnmab_boje_m As Global.System.Data.DataColumn
        
        Private columnsahm_jari_m As Global.System.Data.DataColumn
        
        Private columnmab_boje_motamem As Global.System.Data.DataColumn
        
        Private columnsahm_jarie_motamem As Global.System.Data.DataColumn
        
        Private columnmab_boje_motamem_p As Global.System.Data.DataColumn
        
        Private columnsahm_jarie_motamem_p As Global.System.Data.DataColumn
        
        Private columnSabtOs As Global.System.Data.DataColumn
        
        Private columnasSabtSh As Global.System.Data.DataColumn
        
        Private columnSabtBa As Global.System.Data.DataColumn
        
        Private columnSabtDa As Global.System.Data.DataColumn
        
        Private columnSabtDy As Global.System.Data.DataColumn
        
        Private columnSath As Global.System.Data.DataColumn
        
        Private columnId As Global.System.Data.DataColumn
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columnsalmali As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tafrig_bodje_9"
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
        Public ReadOnly Property jam_vosoliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjam_vosoli
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_boje_pColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_boje_p
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sahm_jariColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsahm_jari
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_boje_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_boje_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sahm_jari_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsahm_jari_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_boje_motamemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_boje_motamem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sahm_jarie_motamemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsahm_jarie_motamem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_boje_motamem_pColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_boje_motamem_p
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sahm_jarie_motamem_pColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsahm_jarie_motamem_p
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SabtOsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSabtOs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property asSabtShColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnasSabtSh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SabtBaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSabtBa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SabtDaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSabtDa
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SabtDyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSabtDy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSath
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnId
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
        Public ReadOnly Property salmaliColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsalmali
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tafrig_bodje_9Row
            Get
                Return CType(Me.Rows(index),tafrig_bodje_9Row)
            End Get
        End Property
        
        Public Event tafrig_bodje_9RowChanging As tafrig_bodje_9RowChangeEventHandler
        
        Public Event tafrig_bodje_9RowChanged As tafrig_bodje_9RowChangeEventHandler
        
        Public Event tafrig_bodje_9RowDeleting As tafrig_bodje_9RowChangeEventHandler
        
        Public Event tafrig_bodje_9RowDeleted As tafrig_bodje_9RowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addtafrig_bodje_9Row(ByVal row As tafrig_bodje_9Row)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addtafrig_bodje_9Row(ByVal code_g As Short, ByVal code_k As Short, ByVal code_m As Short, ByVal code_t As Short, ByVal code_t2 As Short, ByVal code_hk As String, ByVal name_k As String, ByVal code_hm As String, ByVal name_m As String, ByVal code_ht As String, ByVal name_t As String, ByVal code_h_t2 As String, ByVal name_t2 As String, ByVal jam_vosoli As Decimal, ByVal mab_boje_p As Decimal, ByVal sahm_jari As Double, ByVal mab_boje_m As Decimal, ByVal sahm_jari_m As Double, ByVal mab_boje_motamem As Decimal, ByVal sahm_jarie_motamem As Double, ByVal mab_boje_motamem_p As Decimal, ByVal sahm_jarie_motamem_p As Double, ByVal SabtOs As String, ByVal asSabtSh As String, ByVal SabtBa As String, ByVal SabtDa As String, ByVal SabtDy As String, ByVal Sath As String, ByVal Id As Integer, ByVal code_a As String, ByVal code_sh As String, ByVal code_b As String, ByVal code_da As String, ByVal code_dy As String, ByVal salmali As Integer) As tafrig_bodje_9Row
            Dim row_tafrig_bodje_9Row As tafrig_bodje_9Row = CType(Me.NewRow,tafrig_bodje_9Row)
            Dim columnValuesArray() As Object = New Object() {code_g, code_k, code_m, code_t, code_t2, code_hk, name_k, code_hm, name_m, code_ht, name_t, code_h_t2, name_t2, jam_vosoli, mab_boje_p, sahm_jari, mab_boje_m, sahm_jari_m, mab_boje_motamem, sahm_jarie_motamem, mab_boje_motamem_p, sahm_jarie_motamem_p, SabtOs, asSabtSh, SabtBa, SabtDa, SabtDy, Sath, Id, code_a, code_sh, code_b, code_da, code_dy, salmali}
            row_tafrig_bodje_9Row.ItemArray = columnValuesArray
            Me.Rows.Add(row_tafrig_bodje_9Row)
            Return row_tafrig_bodje_9Row
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tafrig_bodje_9DataTable = CType(MyBase.Clone,tafrig_bodje_9DataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tafrig_bodje_9DataTable()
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
            Me.columnjam_vosoli = MyBase.Columns("jam_vosoli")
            Me.columnmab_boje_p = MyBase.Columns("mab_boje_p")
            Me.columnsahm_jari = MyBase.Columns("sahm_jari")
            Me.columnmab_boje_m = MyBase.Columns("mab_boje_m")
            Me.columnsahm_jari_m = MyBase.Columns("sahm_jari_m")
            Me.columnmab_boje_motamem = MyBase.Columns("mab_boje_motamem")
            Me.columnsahm_jarie_motamem = MyBase.Columns("sahm_jarie_motamem")
            Me.columnmab_boje_motamem_p = MyBase.Columns("mab_boje_motamem_p")
            Me.columnsahm_jarie_motamem_p = MyBase.Columns("sahm_jarie_motamem_p")
            Me.columnSabtOs = MyBase.Columns("SabtOs")
            Me.columnasSabtSh = MyBase.Columns("asSabtSh")
            Me.columnSabtBa = MyBase.Columns("SabtBa")
            Me.columnSabtDa = MyBase.Columns("SabtDa")
            Me.columnSabtDy = MyBase.Columns("SabtDy")
            Me.columnSath = MyBase.Columns("Sath")
            Me.columnId = MyBase.Columns("Id")
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columnsalmali = MyBase.Columns("salmali")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columncode_g = New Global.System.Data.DataColumn("code_g", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_g)
            Me.columncode_k = New Global.System.Data.DataColumn("code_k", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_k)
            Me.columncode_m = New Global.System.Data.DataColumn("code_m", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m)
            Me.columncode_t = New Global.System.Data.DataColumn("code_t", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t)
            Me.columncode_t2 = New Global.System.Data.DataColumn("code_t2", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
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
            Me.columnjam_vosoli = New Global.System.Data.DataColumn("jam_vosoli", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjam_vosoli)
            Me.columnmab_boje_p = New Global.System.Data.DataColumn("mab_boje_p", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_boje_p)
            Me.columnsahm_jari = New Global.System.Data.DataColumn("sahm_jari", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsahm_jari)
            Me.columnmab_boje_m = New Global.System.Data.DataColumn("mab_boje_m", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_boje_m)
            Me.columnsahm_jari_m = New Global.System.Data.DataColumn("sahm_jari_m", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsahm_jari_m)
            Me.columnmab_boje_motamem = New Global.System.Data.DataColumn("mab_boje_motamem", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_boje_motamem)
            Me.columnsahm_jarie_motamem = New Global.System.Data.DataColumn("sahm_jarie_motamem", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsahm_jarie_motamem)
            Me.columnmab_boje_motamem_p = New Global.System.Data.DataColumn("mab_boje_motamem_p", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_boje_motamem_p)
            Me.columnsahm_jarie_motamem_p = New Global.System.Data.DataColumn("sahm_jarie_motamem_p", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsahm_jarie_motamem_p)
            Me.columnSabtOs = New Global.System.Data.DataColumn("SabtOs", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSabtOs)
            Me.columnasSabtSh = New Global.System.Data.DataColumn("asSabtSh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnasSabtSh)
            Me.columnSabtBa = New Global.System.Data.DataColumn("SabtBa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSabtBa)
            Me.columnSabtDa = New Global.System.Data.DataColumn("SabtDa", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSabtDa)
            Me.columnSabtDy = New Global.System.Data.DataColumn("SabtDy", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSabtDy)
            Me.columnSath = New Global.System.Data.DataColumn("Sath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSath)
            Me.columnId = New Global.System.Data.DataColumn("Id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnId)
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
            Me.columnsalmali = New Global.System.Data.DataColumn("salmali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsalmali)
            Me.columncode_g.AllowDBNull = false
            Me.columncode_k.AllowDBNull = false
            Me.columncode_m.AllowDBNull = false
            Me.columncode_t.AllowDBNull = false
            Me.columncode_t2.AllowDBNull = false
            Me.columncode_hk.MaxLength = 20
            Me.columnname_k.MaxLength = 200
            Me.columncode_hm.MaxLength = 20
            Me.columnname_m.MaxLength = 200
            Me.columncode_ht.MaxLength = 20
            Me.columnname_t.MaxLength = 200
            Me.columncode_h_t2.MaxLength = 20
            Me.columnname_t2.MaxLength = 200
            Me.columnjam_vosoli.ReadOnly = true
            Me.columnmab_boje_p.ReadOnly = true
            Me.columnmab_boje_m.ReadOnly = true
            Me.columnmab_boje_motamem.ReadOnly = true
            Me.columnmab_boje_motamem_p.ReadOnly = true
            Me.columnSabtOs.ReadOnly = true
            Me.columnSabtOs.MaxLength = 1
            Me.columnasSabtSh.ReadOnly = true
            Me.columnasSabtSh.MaxLength = 1
            Me.columnSabtBa.ReadOnly = true
            Me.columnSabtBa.MaxLength = 1
            Me.columnSabtDa.ReadOnly = true
            Me.columnSabtDa.MaxLength = 1
            Me.columnSabtDy.ReadOnly = true
            Me.columnSabtDy.MaxLength = 1
            Me.columnSath.ReadOnly = true
            Me.columnSath.MaxLength = 1
            Me.columnId.ReadOnly = true
            Me.columncode_a.MaxLength = 10
            Me.columncode_sh.MaxLength = 10
            Me.columncode_b.MaxLength = 10
            Me.columncode_da.MaxLength = 10
            Me.columncode_dy.MaxLength = 10
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newtafrig_bodje_9Row() As tafrig_bodje_9Row
            Return CType(Me.NewRow,tafrig_bodje_9Row)
        End Function
        
    End Class
    
End Class
