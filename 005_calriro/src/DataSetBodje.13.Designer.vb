Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class serch_hasab_tafrig_tafzelDataTable
        Inherits Global.System.Data.TypedTableBase(Of serch_hasab_tafrig_tafzelRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnsalmali = New Global.System.Data.DataColumn("salmali", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsalmali)
            Me.columncode_g = New Global.System.Data.DataColumn("code_g", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_g)
            Me.columnname_g = New Global.System.Data.DataColumn("name_g", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_g)
            Me.columncode_k = New Global.System.Data.DataColumn("code_k", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_k)
            Me.columnname_k = New Global.System.Data.DataColumn("name_k", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_k)
            Me.columncode_hk = New Global.System.Data.DataColumn("code_hk", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hk)
            Me.columncode_m = New Global.System.Data.DataColumn("code_m", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_m)
            Me.columnname_m = New Global.System.Data.DataColumn("name_m", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_m)
            Me.columncode_hm = New Global.System.Data.DataColumn("code_hm", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_hm)
            Me.columncode_t = New Global.System.Data.DataColumn("code_t", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t)
            Me.columnname_t = New Global.System.Data.DataColumn("name_t", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_t)
            Me.columncode_ht = New Global.System.Data.DataColumn("code_ht", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_ht)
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
            Me.columncode_t2 = New Global.System.Data.DataColumn("code_t2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_t2)
            Me.columnname_t2 = New Global.System.Data.DataColumn("name_t2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname_t2)
            Me.columncode_h_t2 = New Global.System.Data.DataColumn("code_h_t2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_h_t2)
            Me.columnname_g.MaxLength = 150
            Me.columnname_k.MaxLength = 250
            Me.columncode_hk.MaxLength = 15
            Me.columnname_m.MaxLength = 250
            Me.columncode_hm.MaxLength = 15
            Me.columnname_t.MaxLength = 150
            Me.columncode_ht.MaxLength = 15
            Me.columncode_a.MaxLength = 10
            Me.columncode_sh.MaxLength = 10
            Me.columncode_b.MaxLength = 10
            Me.columncode_da.MaxLength = 10
            Me.columncode_dy.MaxLength = 10
            Me.columnname_t2.MaxLength = 150
            Me.columncode_h_t2.MaxLength = 15
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newserch_hasab_tafrig_tafzelRow() As serch_hasab_tafrig_tafzelRow
            Return CType(Me.NewRow,serch_hasab_tafrig_tafzelRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New serch_hasab_tafrig_tafzelRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(serch_hasab_tafrig_tafzelRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent serch_hasab_tafrig_tafzelRowChanged(Me, New serch_hasab_tafrig_tafzelRowChangeEvent(CType(e.Row,serch_hasab_tafrig_tafzelRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent serch_hasab_tafrig_tafzelRowChanging(Me, New serch_hasab_tafrig_tafzelRowChangeEvent(CType(e.Row,serch_hasab_tafrig_tafzelRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent serch_hasab_tafrig_tafzelRowDeleted(Me, New serch_hasab_tafrig_tafzelRowChangeEvent(CType(e.Row,serch_hasab_tafrig_tafzelRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent serch_hasab_tafrig_tafzelRowDeleting(Me, New serch_hasab_tafrig_tafzelRowChangeEvent(CType(e.Row,serch_hasab_tafrig_tafzelRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removeserch_hasab_tafrig_tafzelRow(ByVal row As serch_hasab_tafrig_tafzelRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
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
            attribute2.FixedValue = "serch_hasab_tafrig_tafzelDataTable"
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
    Partial Public Class show_moror_dasta_chekDataTable
        Inherits Global.System.Data.TypedTableBase(Of show_moror_dasta_chekRow)
        
        Private columnsalmali As Global.System.Data.DataColumn
        
        Private columncode_hb As Global.System.Data.DataColumn
        
        Private columnname_hb As Global.System.Data.DataColumn
        
        Private columncode_gb As Global.System.Data.DataColumn
        
        Private columncode_kb As Global.System.Data.DataColumn
        
        Private columncode_mb As Global.System.Data.DataColumn
        
        Private columncode_tb As Global.System.Data.DataColumn
        
        Private columncode_d As Global.System.Data.DataColumn
        
        Private columnname_d As Global.System.Data.DataColumn
        
        Private columnmablag As Global.System.Data.DataColumn
        
        Private columndate_ch As Global.System.Data.DataColumn
        
        Private columnvazeat As Global.System.Data.DataColumn
        
        Private columncode_dar As Global.System.Data.DataColumn
        
        Private columnname_dar As Global.System.Data.DataColumn
        
        Private columncode_g_dar As Global.System.Data.DataColumn
        
        Private columncode_k_dar As Global.System.Data.DataColumn
        
        Private columncode_m_dar As Global.System.Data.DataColumn
        
        Private columncode_t_dar As Global.System.Data.DataColumn
        
        Private columnsh_chek As Global.System.Data.DataColumn
        
        Private columnr As Global.System.Data.DataColumn
        
        Private columncode_s As Global.System.Data.DataColumn
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columncode_t2b As Global.System.Data.DataColumn
        
        Private columncode_v As Global.System.Data.DataColumn
        
        Private columnname_v As Global.System.Data.DataColumn
        
        Private columnvagh As Global.System.Data.DataColumn
        
        Private columnmablagd As Global.System.Data.DataColumn
        
        Private columndate_chd As Global.System.Data.DataColumn
        
        Private columnbabatd As Global.System.Data.DataColumn
        
        Private columndaryaftkonandehh As Global.System.Data.DataColumn
        
        Private columnvazeatd As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "show_moror_dasta_chek"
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
        Public ReadOnly Property code_hbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_hb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_hbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_hb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_gbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_gb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_kbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_kb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_mbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_mb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_tbColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_tb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_dColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_d
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_dColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_d
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mablagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmablag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property date_chColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_ch
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property vazeatColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvazeat
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_darColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_dar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_darColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_dar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_g_darColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_g_dar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_k_darColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_k_dar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_m_darColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_m_dar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_t_darColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_t_dar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property sh_chekColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsh_chek
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property rColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnr
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_sColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_s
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
        Public ReadOnly Property code_t2bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_t2b
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property code_vColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_v
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property name_vColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname_v
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property vaghColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvagh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mablagdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmablagd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property date_chdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndate_chd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property babatdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbabatd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property daryaftkonandehhColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndaryaftkonandehh
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property vazeatdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvazeatd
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As show_moror_dasta_chekRow
            Get
                Return CType(Me.Rows(index),show_moror_dasta_chekRow)
            End Get
        End Property
        
        Public Event show_moror_dasta_chekRowChanging As show_moror_dasta_chekRowChangeEventHandler
        
        Public Event show_moror_dasta_chekRowChanged As show_moror_dasta_chekRowChangeEventHandler
        
        Public Event show_moror_dasta_chekRowDeleting As show_moror_dasta_chekRowChangeEventHandler
        
        Public Event show_moror_dasta_chekRowDeleted As show_moror_dasta_chekRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addshow_moror_dasta_chekRow(ByVal row As show_moror_dasta_chekRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addshow_moror_dasta_chekRow( _
                    ByVal salmali As Integer,  _
                    ByVal code_hb As String,  _
                    ByVal name_hb As String,  _
                    ByVal code_gb As Integer,  _
                    ByVal code_kb As Integer,  _
                    ByVal code_mb As Integer,  _
                    ByVal code_tb As Integer,  _
                    ByVal code_d As Integer,  _
                    ByVal name_d As String,  _
                    ByVal mablag As Decimal,  _
                    ByVal date_ch As String,  _
                    ByVal vazeat As String,  _
                    ByVal code_dar As String,  _
                    ByVal name_dar As String,  _
                    ByVal code_g_dar As Integer,  _
                    ByVal code_k_dar As Integer,  _
                    ByVal code_m_dar As Integer,  _
                    ByVal code_t_dar As Integer,  _
                    ByVal sh_chek As Decimal,  _
                    ByVal r As Decimal,  _
                    ByVal code_s As Integer,  _
                    ByVal code_a As String,  _
                    ByVal code_sh As String,  _
                    ByVal code_b As String,  _
                    ByVal code_da As String,  _
                    ByVal code_dy As String,  _
                    ByVal code_t2b As Integer,  _
                    ByVal code_v As String,  _
                    ByVal name_v As String,  _
                    ByVal vagh As String,  _
                    ByVal mablagd As Decimal,  _
                    ByVal date_chd As String,  _
                    ByVal babatd As String,  _
                    ByVal daryaftkonandehh As String,  _
                    ByVal vazeatd As String) As show_moror_dasta_chekRow
            Dim rowshow_moror_dasta_chekRow As show_moror_dasta_chekRow = CType(Me.NewRow,show_moror_dasta_chekRow)
            Dim columnValuesArray() As Object = New Object() {salmali, code_hb, name_hb, code_gb, code_kb, code_mb, code_tb, code_d, name_d, mablag, date_ch, vazeat, code_dar, name_dar, code_g_dar, code_k_dar, code_m_dar, code_t_dar, sh_chek, r, code_s, code_a, code_sh, code_b, code_da, code_dy, code_t2b, code_v, name_v, vagh, mablagd, date_chd, babatd, daryaftkonandehh, vazeatd}
            rowshow_moror_dasta_chekRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowshow_moror_dasta_chekRow)
            Return rowshow_moror_dasta_chekRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As show_moror_dasta_chekDataTable = CType(MyBase.Clone,show_moror_dasta_chekDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New show_moror_dasta_chekDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnsalmali = MyBase.Columns("salmali")
            Me.columncode_hb = MyBase.Columns("code_hb")
            Me.columnname_hb = MyBase.Columns("name_hb")
            Me.columncode_gb = MyBase.Columns("code_gb")
            Me.columncode_kb = MyBase.Columns("code_kb")
            Me.columncode_mb = MyBase.Columns("code_mb")
            Me.columncode_tb = MyBase.Columns("code_tb")
            Me.columncode_d = MyBase.Columns("code_d")
            Me.columnname_d = MyBase.Columns("name_d")
            Me.columnmablag = MyBase.Columns("mablag")
            Me.columndate_ch = MyBase.Columns("date_ch")
            Me.columnvazeat = MyBase.Columns("vazeat")
            Me.columncode_dar = MyBase.Columns("code_dar")
            Me.columnname_dar = MyBase.Columns("name_dar")
            Me.columncode_g_dar = MyBase.Columns("code_g_dar")
            Me.columncode_k_dar = MyBase.Columns("code_k_dar")
            Me.columncode_m_dar = MyBase.Columns("code_m_dar")
            Me.columncode_t_dar = MyBase.Columns("code_t_dar")
            Me.columnsh_chek = MyBase.Columns("sh_chek")
            Me.columnr = MyBase.Columns("r")
            Me.columncode_s = MyBase.Columns("code_s")
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columncode_t2b = MyBase.Columns("code_t2b")
            Me.columncode_v = MyBase.Columns("code_v")
            Me.columnname_v = MyBase.Columns("name_v")
            Me.columnvagh = MyBase.Columns("vagh")
            Me.columnmablagd = MyBase.Columns("mablagd")
            Me.columndate_chd = MyBase.Columns("date_chd")
            Me.columnbabatd = MyBase.Columns("babatd")
            Me.columndaryaftkonandehh = MyBase.Columns("daryaftkonandehh")
            Me.columnvazeatd = MyBase.Columns("vazeatd")
        End Sub
        
    End Class
    
End Class
