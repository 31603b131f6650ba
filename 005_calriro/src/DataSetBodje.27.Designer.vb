Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sanad_kol2Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_s() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.date_sColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_s' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.date_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sharh() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.sharhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sharh' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.sharhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property taraz() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.tarazColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'taraz' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.tarazColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sabt_m() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.sabt_mColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sabt_m' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.sabt_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sabt_g() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.sabt_gColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sabt_g' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.sabt_gColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sum_bad() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.sum_badColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sum_bad' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.sum_badColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sum_bas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.sum_basColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sum_bas' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.sum_basColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ekhtalaf() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.ekhtalafColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ekhtalaf' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.ekhtalafColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property r() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.rColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'r' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.rColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_h() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.code_hColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_h' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.code_hColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_g() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.code_gColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_g' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.code_gColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_k() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.code_kColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_k' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.code_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.code_mColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.code_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.code_tColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.code_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_mh() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.code_mhColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_mh' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.code_mhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sharh_articl() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.sharh_articlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sharh_articl' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.sharh_articlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_bad() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.mab_badColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_bad' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.mab_badColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_bas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.mab_basColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_bas' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.mab_basColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_m() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.name_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_m' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.name_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property noe() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.noeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'noe' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.noeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property noe_bad_bas() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.noe_bad_basColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'noe_bad_bas' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.noe_bad_basColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_h_m() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.code_h_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_h_m' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.code_h_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_h_m() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.name_h_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_h_m' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.name_h_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sal() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.code_salColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_sal' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.code_salColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sh_atf() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.sh_atfColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sh_atf' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.sh_atfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property noe_atf() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.noe_atfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'noe_atf' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.noe_atfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hk() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.code_hkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hk' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.code_hkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_k() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.name_kColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_k' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.name_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hm() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.code_hmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hm' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.code_hmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_mh() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.name_mhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_mh' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.name_mhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_t() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.name_tColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_t' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.name_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_a() As String
            Get
                Return CType(Me(Me.tablesanad_kol2.code_aColumn),String)
            End Get
            Set
                Me(Me.tablesanad_kol2.code_aColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sh() As String
            Get
                Return CType(Me(Me.tablesanad_kol2.code_shColumn),String)
            End Get
            Set
                Me(Me.tablesanad_kol2.code_shColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_b() As String
            Get
                Return CType(Me(Me.tablesanad_kol2.code_bColumn),String)
            End Get
            Set
                Me(Me.tablesanad_kol2.code_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_da() As String
            Get
                Return CType(Me(Me.tablesanad_kol2.code_daColumn),String)
            End Get
            Set
                Me(Me.tablesanad_kol2.code_daColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_dy() As String
            Get
                Return CType(Me(Me.tablesanad_kol2.code_dyColumn),String)
            End Get
            Set
                Me(Me.tablesanad_kol2.code_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sh_fish() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.sh_fishColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sh_fish' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.sh_fishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.code_t2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t2' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.code_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_goroh() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.code_gorohColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_goroh' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.code_gorohColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_zirgoroh() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad_kol2.code_zirgorohColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_zirgoroh' in table 'sanad_kol2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad_kol2.code_zirgorohColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_sNull() As Boolean
            Return Me.IsNull(Me.tablesanad_kol2.date_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_sNull()
            Me(Me.tablesanad_kol2.date_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssharhNull() As Boolean
            Return Me.IsNull(Me.tablesanad_kol2.sharhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsharhNull()
            Me(Me.tablesanad_kol2.sharhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstarazNull() As Boolean
            Return Me.IsNull(Me.tablesanad_kol2.tarazColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettarazNull()
            Me(Me.tablesanad_kol2.tarazColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issabt_mNull() As Boolean
            Return Me.IsNull(Me.tablesanad_kol2.sabt_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsabt_mNull()
            Me(Me.tablesanad_kol2.sabt_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issabt_gNull() As Boolean
            Return Me.IsNull(Me.tablesanad_kol2.sabt_gColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsabt_gNull()
            Me(Me.tablesanad_kol2.sabt_gColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issum_badNull() As Boolean
            Return Me.IsNull(Me.tablesanad_kol2.sum_badColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsum_badNull()
            Me(Me.tablesanad_kol2.sum_badColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issum_basNull() As Boolean
            Return Me.IsNull(Me.tablesanad_kol2.sum_basColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsum_basNull()
            Me(Me.tablesanad_kol2.sum_basColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsekhtalafNull() As Boolean
            Return Me.IsNull(Me.tablesanad_kol2.ekhtalafColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetekhtalafNull()
            Me(Me.tablesanad_kol2.ekhtalafColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrNull() As Boolean
            Return Me.IsNull(Me.tablesanad_kol2.rColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrNull()
            Me(Me.tablesanad_kol2.rColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hNull() As Boolean
            Return Me.IsNull(Me.tablesanad_kol2.code_hColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hNull()
            Me(Me.tablesanad_kol2.code_hColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_gNull() As Boolean
            Return Me.IsNull(Me.tablesanad_kol2.code_gColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_gNull()
            Me(Me.tablesanad_kol2.code_gColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_kNull() As Boolean
            Return Me.IsNull(Me.tablesanad_kol2.code_kColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_kNull()
            Me(Me.tablesanad_kol2.code_kColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
