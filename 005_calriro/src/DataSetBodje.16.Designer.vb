Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class budje_pishnahadi_daramad_showRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_p_v_g_sa_mabna_baravord() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.mab_p_v_g_sa_mabna_baravordColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_p_v_g_sa_mabna_baravord' in table 'budje_pishnahadi_daramad_sh"& _ 
                            "ow' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.mab_p_v_g_sa_mabna_baravordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_p_v_g_noh_mabna_baravord() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.mab_p_v_g_noh_mabna_baravordColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_p_v_g_noh_mabna_baravord' in table 'budje_pishnahadi_darama"& _ 
                            "d_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.mab_p_v_g_noh_mabna_baravordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_boje_p() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.mab_boje_pColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_boje_p' in table 'budje_pishnahadi_daramad_show' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.mab_boje_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sahm_jari() As Double
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.sahm_jariColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sahm_jari' in table 'budje_pishnahadi_daramad_show' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.sahm_jariColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sum_mab_p_v_g() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.sum_mab_p_v_gColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sum_mab_p_v_g' in table 'budje_pishnahadi_daramad_show' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.sum_mab_p_v_gColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_boje_m() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.mab_boje_mColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_boje_m' in table 'budje_pishnahadi_daramad_show' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.mab_boje_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sahm_jari_m() As Double
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.sahm_jari_mColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sahm_jari_m' in table 'budje_pishnahadi_daramad_show' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.sahm_jari_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_boje_motamem() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.mab_boje_motamemColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_boje_motamem' in table 'budje_pishnahadi_daramad_show' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.mab_boje_motamemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sahm_jarie_motamem() As Double
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.sahm_jarie_motamemColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sahm_jarie_motamem' in table 'budje_pishnahadi_daramad_show' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.sahm_jarie_motamemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_boje_motamem_p() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.mab_boje_motamem_pColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_boje_motamem_p' in table 'budje_pishnahadi_daramad_show' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.mab_boje_motamem_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sahm_jarie_motamem_p() As Double
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.sahm_jarie_motamem_pColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sahm_jarie_motamem_p' in table 'budje_pishnahadi_daramad_show' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.sahm_jarie_motamem_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hk() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.code_hkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hk' in table 'budje_pishnahadi_daramad_show' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.code_hkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_k() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.name_kColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_k' in table 'budje_pishnahadi_daramad_show' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.name_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hm() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.code_hmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hm' in table 'budje_pishnahadi_daramad_show' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.code_hmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_m() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.name_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_m' in table 'budje_pishnahadi_daramad_show' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.name_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_ht() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.code_htColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_ht' in table 'budje_pishnahadi_daramad_show' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.code_htColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_t() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.name_tColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_t' in table 'budje_pishnahadi_daramad_show' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.name_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MR5() As Double
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_daramad_show.MR5Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MR5' in table 'budje_pishnahadi_daramad_show' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_daramad_show.MR5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssalmaliNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.salmaliColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsalmaliNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.salmaliColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_gNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.code_gColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_gNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.code_gColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_kNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.code_kColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_kNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.code_kColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_mNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.code_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_mNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.code_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_tNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.code_tColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_tNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.code_tColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_t2Null() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.code_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_t2Null()
            Me(Me.tablebudje_pishnahadi_daramad_show.code_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_t2Null() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.name_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_t2Null()
            Me(Me.tablebudje_pishnahadi_daramad_show.name_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_h_t2Null() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.code_h_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_h_t2Null()
            Me(Me.tablebudje_pishnahadi_daramad_show.code_h_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_aNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.code_aColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_aNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.code_aColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_shNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.code_shColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_shNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.code_shColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_bNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.code_bColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_bNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.code_bColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_daNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.code_daColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_daNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.code_daColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_dyNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.code_dyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_dyNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.code_dyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_p_v_g_dore_gablNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.mab_p_v_g_dore_gablColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_p_v_g_dore_gablNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.mab_p_v_g_dore_gablColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_p_b_m_dore_gablNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.mab_p_b_m_dore_gablColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_p_b_m_dore_gablNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.mab_p_b_m_dore_gablColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_p_v_g_sa_mabna_baravordNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.mab_p_v_g_sa_mabna_baravordColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_p_v_g_sa_mabna_baravordNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.mab_p_v_g_sa_mabna_baravordColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_p_v_g_noh_mabna_baravordNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.mab_p_v_g_noh_mabna_baravordColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_p_v_g_noh_mabna_baravordNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.mab_p_v_g_noh_mabna_baravordColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_boje_pNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.mab_boje_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_boje_pNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.mab_boje_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issahm_jariNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.sahm_jariColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsahm_jariNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.sahm_jariColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issum_mab_p_v_gNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.sum_mab_p_v_gColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsum_mab_p_v_gNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.sum_mab_p_v_gColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_boje_mNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.mab_boje_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_boje_mNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.mab_boje_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issahm_jari_mNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.sahm_jari_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsahm_jari_mNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.sahm_jari_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_boje_motamemNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.mab_boje_motamemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_boje_motamemNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.mab_boje_motamemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issahm_jarie_motamemNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.sahm_jarie_motamemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsahm_jarie_motamemNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.sahm_jarie_motamemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_boje_motamem_pNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.mab_boje_motamem_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_boje_motamem_pNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.mab_boje_motamem_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issahm_jarie_motamem_pNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.sahm_jarie_motamem_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsahm_jarie_motamem_pNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.sahm_jarie_motamem_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hkNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.code_hkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hkNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.code_hkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_kNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.name_kColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_kNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.name_kColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hmNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.code_hmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hmNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.code_hmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_mNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.name_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_mNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.name_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_htNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.code_htColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_htNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.code_htColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_tNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.name_tColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_tNull()
            Me(Me.tablebudje_pishnahadi_daramad_show.name_tColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMR5Null() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_daramad_show.MR5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMR5Null()
            Me(Me.tablebudje_pishnahadi_daramad_show.MR5Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class budje_pishnahadi_hazinejari_showRow
        Inherits Global.System.Data.DataRow
        
        Private tablebudje_pishnahadi_hazinejari_show As budje_pishnahadi_hazinejari_showDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablebudje_pishnahadi_hazinejari_show = CType(Me.Table,budje_pishnahadi_hazinejari_showDataTable)
        End Sub
        
    End Class
    
End Class
