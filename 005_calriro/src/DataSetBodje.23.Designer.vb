Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class budje_pishnahadi_hazineomraniRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_karfarmaNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_karfarmaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_paymaniNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_paymaniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_paymaniNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_paymaniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_amaniNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_amaniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_amaniNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_amaniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_garardadiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_garardadiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_garardadiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_garardadiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_sayerNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_sayerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_sayerNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_sayerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_moamalatiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_moamalatiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_moamalatiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_moamalatiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_tamalokNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_tamalokColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_tamalokNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_tamalokColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_ejrayiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_ejrayiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_ejrayiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_ejrayiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_jadidNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_jadidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_jadidNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_jadidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_nimasakhteNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_nimasakhteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_nimasakhteNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_nimasakhteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_mostamerNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_mostamerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_mostamerNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_mostamerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_salshoroNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_salshoroColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_salshoroNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_salshoroColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_salpayanNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_salpayanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_salpayanNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_salpayanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_modateejraNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_modateejraColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_modateejraNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_modateejraColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_olaviatNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_olaviatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_olaviatNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_olaviatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_addressNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_addressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_addressNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_addressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_karfarmaNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_karfarmaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_karfarmaNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_karfarmaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_paymaniNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_paymaniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_paymaniNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_paymaniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_amaniNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_amaniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_amaniNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_amaniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_garardadiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_garardadiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_garardadiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_garardadiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_sayerNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_sayerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_sayerNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_sayerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_moamalatiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_moamalatiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_moamalatiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_moamalatiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_tamalokNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_tamalokColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_tamalokNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_tamalokColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_ejrayiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_ejrayiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_ejrayiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_ejrayiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_jadidNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_jadidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_jadidNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_jadidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_nimasakhteNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_nimasakhteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_nimasakhteNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_nimasakhteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_mostamerNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_mostamerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_mostamerNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_mostamerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsflagNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.flagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetflagNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.flagColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_sabtNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.pi_sabtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_sabtNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.pi_sabtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_sabtNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.ms_sabtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_sabtNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.ms_sabtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_sabtNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.mt_sabtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_sabtNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.mt_sabtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_sabtNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.p_mt_sabtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_sabtNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.p_mt_sabtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isflag_mosavabNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.flag_mosavabColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setflag_mosavabNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.flag_mosavabColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isflag_p_motamemNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.flag_p_motamemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setflag_p_motamemNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.flag_p_motamemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isflag_motamemNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani.flag_motamemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setflag_motamemNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani.flag_motamemColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class serch_hasabRow
        Inherits Global.System.Data.DataRow
        
        Private tableserch_hasab As serch_hasabDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableserch_hasab = CType(Me.Table,serch_hasabDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property salmali() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.salmaliColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'salmali' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.salmaliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_g() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.code_gColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_g' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.code_gColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_g() As String
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.name_gColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_g' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.name_gColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_k() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.code_kColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_k' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.code_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_k() As String
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.name_kColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_k' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.name_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hk() As String
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.code_hkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hk' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.code_hkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.code_mColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.code_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_m() As String
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.name_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_m' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.name_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hm() As String
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.code_hmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hm' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.code_hmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.code_tColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.code_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_t() As String
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.name_tColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_t' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.name_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_ht() As String
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.code_htColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_ht' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.code_htColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property g_fahal_m() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.g_fahal_mColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'g_fahal_m' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.g_fahal_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property g_fahal_t() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.g_fahal_tColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'g_fahal_t' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.g_fahal_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_a() As String
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.code_aColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_a' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.code_aColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sh() As String
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.code_shColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_sh' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.code_shColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_b() As String
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.code_bColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_b' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.code_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_da() As String
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.code_daColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_da' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.code_daColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_dy() As String
            Get
                Try 
                    Return CType(Me(Me.tableserch_hasab.code_dyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_dy' in table 'serch_hasab' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableserch_hasab.code_dyColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
