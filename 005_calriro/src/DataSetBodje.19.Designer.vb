Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class budje_baravard_eatabarat_jari_showRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_tNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.code_tColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hmNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.code_hmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hmNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.code_hmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_mNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.name_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_mNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.name_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_htNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.code_htColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_htNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.code_htColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_tNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.name_tColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_tNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.name_tColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_pishnadi_eNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.mab_pishnadi_eColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_pishnadi_eNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_pishnadi_eColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_mosavab_eNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.mab_mosavab_eColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_mosavab_eNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_mosavab_eColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_motamem_p_eNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_p_eColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_motamem_p_eNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_p_eColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_motamem_eNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_eColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_motamem_eNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_eColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_pishnadi_rNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.mab_pishnadi_rColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_pishnadi_rNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_pishnadi_rColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_mosavab_rNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.mab_mosavab_rColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_mosavab_rNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_mosavab_rColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_motamem_p_rNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_p_rColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_motamem_p_rNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_p_rColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_motamem_rNull() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_rColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_motamem_rNull()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.mab_motamem_rColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_t2Null() As Boolean
            Return Me.IsNull(Me.tablebudje_baravard_eatabarat_jari_show.code_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_t2Null()
            Me(Me.tablebudje_baravard_eatabarat_jari_show.code_t2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class budje_pishnahadi_hazineomrani_manabetamin_showRow
        Inherits Global.System.Data.DataRow
        
        Private tablebudje_pishnahadi_hazineomrani_manabetamin_show As budje_pishnahadi_hazineomrani_manabetamin_showDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show = CType(Me.Table,budje_pishnahadi_hazineomrani_manabetamin_showDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hm() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_hmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hm' in table 'budje_pishnahadi_hazineomrani_manabeta"& _ 
                            "min_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_hmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_m() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_m' in table 'budje_pishnahadi_hazineomrani_manabetam"& _ 
                            "in_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hk() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_hkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hk' in table 'budje_pishnahadi_hazineomrani_manabeta"& _ 
                            "min_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_hkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_k() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_kColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_k' in table 'budje_pishnahadi_hazineomrani_manabetam"& _ 
                            "in_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_ht() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_htColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_ht' in table 'budje_pishnahadi_hazineomrani_manabeta"& _ 
                            "min_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_htColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_t() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_tColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_t' in table 'budje_pishnahadi_hazineomrani_manabetam"& _ 
                            "in_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_h_t2() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_h_t2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_h_t2' in table 'budje_pishnahadi_hazineomrani_manabe"& _ 
                            "tamin_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_h_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_t2() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_t2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_t2' in table 'budje_pishnahadi_hazineomrani_manabetam"& _ 
                            "in_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property salmali() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.salmaliColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'salmali' in table 'budje_pishnahadi_hazineomrani_manabetam"& _ 
                            "in_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.salmaliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_g() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_gColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_g' in table 'budje_pishnahadi_hazineomrani_manabetami"& _ 
                            "n_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_gColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_k() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_kColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_k' in table 'budje_pishnahadi_hazineomrani_manabetami"& _ 
                            "n_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_mColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m' in table 'budje_pishnahadi_hazineomrani_manabetami"& _ 
                            "n_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_tColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t' in table 'budje_pishnahadi_hazineomrani_manabetami"& _ 
                            "n_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_a() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_aColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_a' in table 'budje_pishnahadi_hazineomrani_manabetami"& _ 
                            "n_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_aColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sh() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_shColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_sh' in table 'budje_pishnahadi_hazineomrani_manabeta"& _ 
                            "min_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_shColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_b() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_bColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_b' in table 'budje_pishnahadi_hazineomrani_manabetami"& _ 
                            "n_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_da() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_daColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_da' in table 'budje_pishnahadi_hazineomrani_manabetam"& _ 
                            "in_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_daColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_dy() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_dyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_dy' in table 'budje_pishnahadi_hazineomrani_manabetam"& _ 
                            "in_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_t2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t2' in table 'budje_pishnahadi_hazineomrani_manabetam"& _ 
                            "in_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_manbae_tamin() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.pi_manbae_taminColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_manbae_tamin' in table 'budje_pishnahadi_hazineomrani_ma"& _ 
                            "nabetamin_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.pi_manbae_taminColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_etabar_pishnahadi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.pi_etabar_pishnahadiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_etabar_pishnahadi' in table 'budje_pishnahadi_hazineomran"& _ 
                            "i_manabetamin_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.pi_etabar_pishnahadiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_manbae_tamin() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.ms_manbae_taminColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_manbae_tamin' in table 'budje_pishnahadi_hazineomrani_ma"& _ 
                            "nabetamin_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.ms_manbae_taminColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_etabar_pishnahadi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.ms_etabar_pishnahadiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_etabar_pishnahadi' in table 'budje_pishnahadi_hazineomran"& _ 
                            "i_manabetamin_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.ms_etabar_pishnahadiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_manbae_tamin() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.mt_manbae_taminColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_manbae_tamin' in table 'budje_pishnahadi_hazineomrani_ma"& _ 
                            "nabetamin_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.mt_manbae_taminColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mt_etabar_pishnahadi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.mt_etabar_pishnahadiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mt_etabar_pishnahadi' in table 'budje_pishnahadi_hazineomran"& _ 
                            "i_manabetamin_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.mt_etabar_pishnahadiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_manbae_tamin() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.p_mt_manbae_taminColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_manbae_tamin' in table 'budje_pishnahadi_hazineomrani_m"& _ 
                            "anabetamin_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.p_mt_manbae_taminColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property p_mt_etabar_pishnahadi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.p_mt_etabar_pishnahadiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'p_mt_etabar_pishnahadi' in table 'budje_pishnahadi_hazineomr"& _ 
                            "ani_manabetamin_show' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.p_mt_etabar_pishnahadiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hmNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_hmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hmNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_hmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_mNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_mNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hkNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_hkColumn)
        End Function
        
    End Class
    
End Class
