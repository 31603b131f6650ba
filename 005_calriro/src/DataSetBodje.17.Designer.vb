Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class budje_pishnahadi_hazinejari_showRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property salmali() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.salmaliColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'salmali' in table 'budje_pishnahadi_hazinejari_show' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.salmaliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_g() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.code_gColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_g' in table 'budje_pishnahadi_hazinejari_show' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.code_gColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_k() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.code_kColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_k' in table 'budje_pishnahadi_hazinejari_show' is DBNul"& _ 
                            "l.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.code_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.code_mColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m' in table 'budje_pishnahadi_hazinejari_show' is DBNul"& _ 
                            "l.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.code_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.code_tColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t' in table 'budje_pishnahadi_hazinejari_show' is DBNul"& _ 
                            "l.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.code_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.code_t2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t2' in table 'budje_pishnahadi_hazinejari_show' is DBN"& _ 
                            "ull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.code_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_t2() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.name_t2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_t2' in table 'budje_pishnahadi_hazinejari_show' is DBN"& _ 
                            "ull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.name_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_h() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.code_hColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_h' in table 'budje_pishnahadi_hazinejari_show' is DBNul"& _ 
                            "l.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.code_hColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_a() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.code_aColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_a' in table 'budje_pishnahadi_hazinejari_show' is DBNul"& _ 
                            "l.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.code_aColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sh() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.code_shColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_sh' in table 'budje_pishnahadi_hazinejari_show' is DBNu"& _ 
                            "ll.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.code_shColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_b() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.code_bColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_b' in table 'budje_pishnahadi_hazinejari_show' is DBNul"& _ 
                            "l.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.code_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_da() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.code_daColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_da' in table 'budje_pishnahadi_hazinejari_show' is DBNu"& _ 
                            "ll.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.code_daColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_dy() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.code_dyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_dy' in table 'budje_pishnahadi_hazinejari_show' is DBNu"& _ 
                            "ll.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.code_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property g_fahal() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.g_fahalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'g_fahal' in table 'budje_pishnahadi_hazinejari_show' is DBNu"& _ 
                            "ll.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.g_fahalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tadad_g_salmagabl() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_g_salmagablColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tadad_g_salmagabl' in table 'budje_pishnahadi_hazinejari_sho"& _ 
                            "w' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_g_salmagablColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_g_salmagabl() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_g_salmagablColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_g_salmagabl' in table 'budje_pishnahadi_hazinejari_show"& _ 
                            "' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_g_salmagablColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tadad_mosavab_salgab() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_mosavab_salgabColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tadad_mosavab_salgab' in table 'budje_pishnahadi_hazinejari_"& _ 
                            "show' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_mosavab_salgabColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_mosavab_salgabl() As Double
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_mosavab_salgablColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_mosavab_salgabl' in table 'budje_pishnahadi_hazinejari_s"& _ 
                            "how' is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_mosavab_salgablColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tadad_pishnadi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_pishnadiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tadad_pishnadi' in table 'budje_pishnahadi_hazinejari_show'"& _ 
                            " is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_pishnadiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_pishnadi() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_pishnadiColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_pishnadi' in table 'budje_pishnahadi_hazinejari_show' i"& _ 
                            "s DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_pishnadiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tadad_mosavab() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_mosavabColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tadad_mosavab' in table 'budje_pishnahadi_hazinejari_show' i"& _ 
                            "s DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_mosavabColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_mosavab() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_mosavabColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_mosavab' in table 'budje_pishnahadi_hazinejari_show' is "& _ 
                            "DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_mosavabColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tadad_motamem() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_motamemColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tadad_motamem' in table 'budje_pishnahadi_hazinejari_show' i"& _ 
                            "s DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_motamemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_motamem() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_motamemColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_motamem' in table 'budje_pishnahadi_hazinejari_show' is "& _ 
                            "DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_motamemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tadad_motamem_p() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_motamem_pColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tadad_motamem_p' in table 'budje_pishnahadi_hazinejari_show'"& _ 
                            " is DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.tadad_motamem_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_motamem_p() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_motamem_pColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_motamem_p' in table 'budje_pishnahadi_hazinejari_show' i"& _ 
                            "s DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.mab_motamem_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hk() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.code_hkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hk' in table 'budje_pishnahadi_hazinejari_show' is DBN"& _ 
                            "ull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.code_hkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_k() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.name_kColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_k' in table 'budje_pishnahadi_hazinejari_show' is DBNul"& _ 
                            "l.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.name_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hm() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.code_hmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hm' in table 'budje_pishnahadi_hazinejari_show' is DBN"& _ 
                            "ull.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.code_hmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_m() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.name_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_m' in table 'budje_pishnahadi_hazinejari_show' is DBNul"& _ 
                            "l.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.name_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_ht() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.code_htColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_ht' in table 'budje_pishnahadi_hazinejari_show' is DBNu"& _ 
                            "ll.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.code_htColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_t() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazinejari_show.name_tColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_t' in table 'budje_pishnahadi_hazinejari_show' is DBNul"& _ 
                            "l.",e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazinejari_show.name_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssalmaliNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.salmaliColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsalmaliNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.salmaliColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_gNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.code_gColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_gNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.code_gColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_kNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.code_kColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_kNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.code_kColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_mNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.code_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_mNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.code_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_tNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.code_tColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_tNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.code_tColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_t2Null() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.code_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_t2Null()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.code_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_t2Null() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.name_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_t2Null()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.name_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.code_hColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.code_hColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_aNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.code_aColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_aNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.code_aColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_shNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.code_shColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_shNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.code_shColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_bNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.code_bColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_bNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.code_bColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_daNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.code_daColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_daNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.code_daColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_dyNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.code_dyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_dyNull()
            Me(Me.tablebudje_pishnahadi_hazinejari_show.code_dyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isg_fahalNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazinejari_show.g_fahalColumn)
        End Function
        
    End Class
    
End Class
