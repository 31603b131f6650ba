Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class budje_pishnahadi_daramad_showDataTable
        Inherits Global.System.Data.TypedTableBase(Of budje_pishnahadi_daramad_showRow)
        
        Private columnsalmali As Global.System.Data.DataColumn
        
        Private columncode_g As Global.System.Data.DataColumn
        
        Private columncode_k As Global.System.Data.DataColumn
        
        Private columncode_m As Global.System.Data.DataColumn
        
        Private columncode_t As Global.System.Data.DataColumn
        
        Private columncode_t2 As Global.System.Data.DataColumn
        
        Private columnname_t2 As Global.System.Data.DataColumn
        
        Private columncode_h_t2 As Global.System.Data.DataColumn
        
        Private columncode_a As Global.System.Data.DataColumn
        
        Private columncode_sh As Global.System.Data.DataColumn
        
        Private columncode_b As Global.System.Data.DataColumn
        
        Private columncode_da As Global.System.Data.DataColumn
        
        Private columncode_dy As Global.System.Data.DataColumn
        
        Private columnmab_p_v_g_dore_gabl As Global.System.Data.DataColumn
        
        Private columnmab_p_b_m_dore_gabl As Global.System.Data.DataColumn
        
        Private columnmab_p_v_g_sa_mabna_baravord As Global.System.Data.DataColumn
        
        Private columnmab_p_v_g_noh_mabna_baravord As Global.System.Data.DataColumn
        
        Private columnmab_boje_p As Global.System.Data.DataColumn
        
        Private columnsahm_jari As Global.System.Data.DataColumn
        
        Private columnsum_mab_p_v_g As Global.System.Data.DataColumn
        
        Private columnmab_boje_m As Global.System.Data.DataColumn
        
        Private columnsahm_jari_m As Global.System.Data.DataColumn
        
        Private columnmab_boje_motamem As Global.System.Data.DataColumn
        
        Private columnsahm_jarie_motamem As Global.System.Data.DataColumn
        
        Private columnmab_boje_motamem_p As Global.System.Data.DataColumn
        
        Private columnsahm_jarie_motamem_p As Global.System.Data.DataColumn
        
        Private columncode_hk As Global.System.Data.DataColumn
        
        Private columnname_k As Global.System.Data.DataColumn
        
        Private columncode_hm As Global.System.Data.DataColumn
        
        Private columnname_m As Global.System.Data.DataColumn
        
        Private columncode_ht As Global.System.Data.DataColumn
        
        Private columnname_t As Global.System.Data.DataColumn
        
        Private columnMR5 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "budje_pishnahadi_daramad_show"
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
        Public ReadOnly Property code_h_t2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncode_h_t2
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
        Public ReadOnly Property mab_p_v_g_dore_gablColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_p_v_g_dore_gabl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_p_b_m_dore_gablColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_p_b_m_dore_gabl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_p_v_g_sa_mabna_baravordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_p_v_g_sa_mabna_baravord
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property mab_p_v_g_noh_mabna_baravordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmab_p_v_g_noh_mabna_baravord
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
        Public ReadOnly Property sum_mab_p_v_gColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsum_mab_p_v_g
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
        Public ReadOnly Property MR5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnMR5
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As budje_pishnahadi_daramad_showRow
            Get
                Return CType(Me.Rows(index),budje_pishnahadi_daramad_showRow)
            End Get
        End Property
        
        Public Event budje_pishnahadi_daramad_showRowChanging As budje_pishnahadi_daramad_showRowChangeEventHandler
        
        Public Event budje_pishnahadi_daramad_showRowChanged As budje_pishnahadi_daramad_showRowChangeEventHandler
        
        Public Event budje_pishnahadi_daramad_showRowDeleting As budje_pishnahadi_daramad_showRowChangeEventHandler
        
        Public Event budje_pishnahadi_daramad_showRowDeleted As budje_pishnahadi_daramad_showRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub Addbudje_pishnahadi_daramad_showRow(ByVal row As budje_pishnahadi_daramad_showRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function Addbudje_pishnahadi_daramad_showRow(ByVal salmali As Integer, ByVal code_g As Integer, ByVal code_k As Integer, ByVal code_m As Integer, ByVal code_t As Integer, ByVal code_t2 As Integer, ByVal name_t2 As String, ByVal code_h_t2 As String, ByVal code_a As String, ByVal code_sh As String, ByVal code_b As String, ByVal code_da As String, ByVal code_dy As String, ByVal mab_p_v_g_dore_gabl As Decimal, ByVal mab_p_b_m_dore_gabl As Decimal, ByVal mab_p_v_g_sa_mabna_baravord As Decimal, ByVal mab_p_v_g_noh_mabna_baravord As Decimal, ByVal mab_boje_p As Decimal, ByVal sahm_jari As Double, ByVal sum_mab_p_v_g As Decimal, ByVal mab_boje_m As Decimal, ByVal sahm_jari_m As Double, ByVal mab_boje_motamem As Decimal, ByVal sahm_jarie_motamem As Double, ByVal mab_boje_motamem_p As Decimal, ByVal sahm_jarie_motamem_p As Double, ByVal code_hk As String, ByVal name_k As String, ByVal code_hm As String, ByVal name_m As String, ByVal code_ht As String, ByVal name_t As String, ByVal MR5 As Double) As budje_pishnahadi_daramad_showRow
            Dim rowbudje_pishnahadi_daramad_showRow As budje_pishnahadi_daramad_showRow = CType(Me.NewRow,budje_pishnahadi_daramad_showRow)
            Dim columnValuesArray() As Object = New Object() {salmali, code_g, code_k, code_m, code_t, code_t2, name_t2, code_h_t2, code_a, code_sh, code_b, code_da, code_dy, mab_p_v_g_dore_gabl, mab_p_b_m_dore_gabl, mab_p_v_g_sa_mabna_baravord, mab_p_v_g_noh_mabna_baravord, mab_boje_p, sahm_jari, sum_mab_p_v_g, mab_boje_m, sahm_jari_m, mab_boje_motamem, sahm_jarie_motamem, mab_boje_motamem_p, sahm_jarie_motamem_p, code_hk, name_k, code_hm, name_m, code_ht, name_t, MR5}
            rowbudje_pishnahadi_daramad_showRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowbudje_pishnahadi_daramad_showRow)
            Return rowbudje_pishnahadi_daramad_showRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As budje_pishnahadi_daramad_showDataTable = CType(MyBase.Clone,budje_pishnahadi_daramad_showDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New budje_pishnahadi_daramad_showDataTable()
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
            Me.columncode_h_t2 = MyBase.Columns("code_h_t2")
            Me.columncode_a = MyBase.Columns("code_a")
            Me.columncode_sh = MyBase.Columns("code_sh")
            Me.columncode_b = MyBase.Columns("code_b")
            Me.columncode_da = MyBase.Columns("code_da")
            Me.columncode_dy = MyBase.Columns("code_dy")
            Me.columnmab_p_v_g_dore_gabl = MyBase.Columns("mab_p_v_g_dore_gabl")
            Me.columnmab_p_b_m_dore_gabl = MyBase.Columns("mab_p_b_m_dore_gabl")
            Me.columnmab_p_v_g_sa_mabna_baravord = MyBase.Columns("mab_p_v_g_sa_mabna_baravord")
            Me.columnmab_p_v_g_noh_mabna_baravord = MyBase.Columns("mab_p_v_g_noh_mabna_baravord")
            Me.columnmab_boje_p = MyBase.Columns("mab_boje_p")
            Me.columnsahm_jari = MyBase.Columns("sahm_jari")
            Me.columnsum_mab_p_v_g = MyBase.Columns("sum_mab_p_v_g")
            Me.columnmab_boje_m = MyBase.Columns("mab_boje_m")
            Me.columnsahm_jari_m = MyBase.Columns("sahm_jari_m")
            Me.columnmab_boje_motamem = MyBase.Columns("mab_boje_motamem")
            Me.columnsahm_jarie_motamem = MyBase.Columns("sahm_jarie_motamem")
            Me.columnmab_boje_motamem_p = MyBase.Columns("mab_boje_motamem_p")
            Me.columnsahm_jarie_motamem_p = MyBase.Columns("sahm_jarie_motamem_p")
            Me.columncode_hk = MyBase.Columns("code_hk")
            Me.columnname_k = MyBase.Columns("name_k")
            Me.columncode_hm = MyBase.Columns("code_hm")
            Me.columnname_m = MyBase.Columns("name_m")
            Me.columncode_ht = MyBase.Columns("code_ht")
            Me.columnname_t = MyBase.Columns("name_t")
            Me.columnMR5 = MyBase.Columns("MR5")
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
            Me.columncode_h_t2 = New Global.System.Data.DataColumn("code_h_t2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncode_h_t2)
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
            Me.columnmab_p_v_g_dore_gabl = New Global.System.Data.DataColumn("mab_p_v_g_dore_gabl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_p_v_g_dore_gabl)
            Me.columnmab_p_b_m_dore_gabl = New Global.System.Data.DataColumn("mab_p_b_m_dore_gabl", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_p_b_m_dore_gabl)
            Me.columnmab_p_v_g_sa_mabna_baravord = New Global.System.Data.DataColumn("mab_p_v_g_sa_mabna_baravord", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_p_v_g_sa_mabna_baravord)
            Me.columnmab_p_v_g_noh_mabna_baravord = New Global.System.Data.DataColumn("mab_p_v_g_noh_mabna_baravord", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_p_v_g_noh_mabna_baravord)
            Me.columnmab_boje_p = New Global.System.Data.DataColumn("mab_boje_p", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmab_boje_p)
            Me.columnsahm_jari = New Global.System.Data.DataColumn("sahm_jari", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsahm_jari)
            Me.columnsum_mab_p_v_g = New Global.System.Data.DataColumn("sum_mab_p_v_g", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsum_mab_p_v_g)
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
            Me.columnMR5 = New Global.System.Data.DataColumn("MR5", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMR5)
            Me.columncode_m.ReadOnly = true
            Me.columncode_t.ReadOnly = true
            Me.columncode_t2.ReadOnly = true
            Me.columnname_t2.MaxLength = 150
            Me.columncode_h_t2.MaxLength = 15
            Me.columncode_a.MaxLength = 10
            Me.columncode_sh.MaxLength = 10
            Me.columncode_b.MaxLength = 10
            Me.columncode_da.MaxLength = 10
            Me.columncode_dy.MaxLength = 10
            Me.columnsum_mab_p_v_g.ReadOnly = true
            Me.columncode_hk.MaxLength = 15
            Me.columnname_k.MaxLength = 250
            Me.columncode_hm.MaxLength = 15
            Me.columnname_m.MaxLength = 250
            Me.columncode_ht.MaxLength = 15
            Me.columnname_t.MaxLength = 150
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Newbudje_pishnahadi_daramad_showRow() As budje_pishnahadi_daramad_showRow
            Return CType(Me.NewRow,budje_pishnahadi_daramad_showRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New budje_pishnahadi_daramad_showRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(budje_pishnahadi_daramad_showRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent budje_pishnahadi_daramad_showRowChanged(Me, New budje_pishnahadi_daramad_showRowChangeEvent(CType(e.Row,budje_pishnahadi_daramad_showRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent budje_pishnahadi_daramad_showRowChanging(Me, New budje_pishnahadi_daramad_showRowChangeEvent(CType(e.Row,budje_pishnahadi_daramad_showRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent budje_pishnahadi_daramad_showRowDeleted(Me, New budje_pishnahadi_daramad_showRowChangeEvent(CType(e.Row,budje_pishnahadi_daramad_showRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent budje_pishnahadi_daramad_showRowDeleting(Me, New budje_pishnahadi_daramad_showRowChangeEvent(CType(e.Row,budje_pishnahadi_daramad_showRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Removebudje_pishnahadi_daramad_showRow(ByVal row As budje_pishnahadi_daramad_showRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
