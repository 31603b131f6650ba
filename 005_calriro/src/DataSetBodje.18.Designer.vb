Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class budje_pishnahadi_hazinejari_showRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setg_fahalNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.g_fahalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istadad_g_salmagablNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.tadad_g_salmagablColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settadad_g_salmagablNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_g_salmagablColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_g_salmagablNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.mab_g_salmagablColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_g_salmagablNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_g_salmagablColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istadad_mosavab_salgabNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.tadad_mosavab_salgabColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settadad_mosavab_salgabNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_mosavab_salgabColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_mosavab_salgablNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.mab_mosavab_salgablColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_mosavab_salgablNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_mosavab_salgablColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istadad_pishnadiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.tadad_pishnadiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settadad_pishnadiNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_pishnadiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_pishnadiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.mab_pishnadiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_pishnadiNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_pishnadiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istadad_mosavabNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.tadad_mosavabColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settadad_mosavabNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_mosavabColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_mosavabNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.mab_mosavabColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_mosavabNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_mosavabColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istadad_motamemNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.tadad_motamemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settadad_motamemNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_motamemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_motamemNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.mab_motamemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_motamemNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_motamemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Istadad_motamem_pNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.tadad_motamem_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Settadad_motamem_pNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_motamem_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_motamem_pNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.mab_motamem_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_motamem_pNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_motamem_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hkNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.code_hkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hkNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.code_hkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_kNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.name_kColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_kNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.name_kColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hmNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.code_hmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hmNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.code_hmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_mNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.name_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_mNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.name_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_htNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.code_htColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_htNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.code_htColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_tNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.name_tColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_tNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.name_tColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class budje_baravard_eatabarat_jari_showRow
        Inherits Global.System.Data.DataRow
        
        Private tablebudje_baravard_eatabarat_jari_show As budje_baravard_eatabarat_jari_showDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablebudje_baravard_eatabarat_jari_show = CType(Me.Table,budje_baravard_eatabarat_jari_showDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property salmali() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.salmaliColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'salmali' in table 'budje_baravard_eatabarat_jari_show' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.salmaliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_a() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.code_aColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_a' in table 'budje_baravard_eatabarat_jari_show' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.code_aColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sh() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.code_shColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_sh' in table 'budje_baravard_eatabarat_jari_show' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.code_shColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_b() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.code_bColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_b' in table 'budje_baravard_eatabarat_jari_show' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.code_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_da() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.code_daColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_da' in table 'budje_baravard_eatabarat_jari_show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.code_daColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_dy() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.code_dyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_dy' in table 'budje_baravard_eatabarat_jari_show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.code_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_g() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.code_gColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_g' in table 'budje_baravard_eatabarat_jari_show' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.code_gColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.code_mColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m' in table 'budje_baravard_eatabarat_jari_show' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.code_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.code_tColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t' in table 'budje_baravard_eatabarat_jari_show' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.code_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hm() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.code_hmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hm' in table 'budje_baravard_eatabarat_jari_show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.code_hmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_m() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.name_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_m' in table 'budje_baravard_eatabarat_jari_show' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.name_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_ht() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.code_htColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_ht' in table 'budje_baravard_eatabarat_jari_show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.code_htColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_t() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.name_tColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_t' in table 'budje_baravard_eatabarat_jari_show' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.name_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_pishnadi_e() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_pishnadi_eColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_pishnadi_e' in table 'budje_baravard_eatabarat_jari_show'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_pishnadi_eColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_mosavab_e() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_mosavab_eColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_mosavab_e' in table 'budje_baravard_eatabarat_jari_show' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_mosavab_eColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_motamem_p_e() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_p_eColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_motamem_p_e' in table 'budje_baravard_eatabarat_jari_sho"& _ 
                            "w' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_p_eColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_motamem_e() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_eColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_motamem_e' in table 'budje_baravard_eatabarat_jari_show' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_eColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_pishnadi_r() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_pishnadi_rColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_pishnadi_r' in table 'budje_baravard_eatabarat_jari_show'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_pishnadi_rColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_mosavab_r() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_mosavab_rColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_mosavab_r' in table 'budje_baravard_eatabarat_jari_show' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_mosavab_rColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_motamem_p_r() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_p_rColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_motamem_p_r' in table 'budje_baravard_eatabarat_jari_sho"& _ 
                            "w' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_p_rColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_motamem_r() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_rColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_motamem_r' in table 'budje_baravard_eatabarat_jari_show' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_rColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_baravard_eatabarat_jari_show.code_t2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t2' in table 'budje_baravard_eatabarat_jari_show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_baravard_eatabarat_jari_show.code_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssalmaliNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.salmaliColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsalmaliNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.salmaliColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_aNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.code_aColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_aNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.code_aColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_shNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.code_shColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_shNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.code_shColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_bNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.code_bColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_bNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.code_bColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_daNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.code_daColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_daNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.code_daColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_dyNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.code_dyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_dyNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.code_dyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_gNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.code_gColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_gNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.code_gColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_mNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.code_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_mNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.code_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_tNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.code_tColumn)
        End Function
        
    End Class
    
End Class
