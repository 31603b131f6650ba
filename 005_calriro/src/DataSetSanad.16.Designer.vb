Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetSanad
    Inherits Global.System.Data.DataSet
    
    Partial Public Class sanad1Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateSabt() As String
            Get
                Return CType(Me(Me.tablesanad1.DateSabtColumn),String)
            End Get
            Set
                Me(Me.tablesanad1.DateSabtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ersal() As String
            Get
                Return CType(Me(Me.tablesanad1.ErsalColumn),String)
            End Get
            Set
                Me(Me.tablesanad1.ErsalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SabtKonandeh() As String
            Get
                Return CType(Me(Me.tablesanad1.SabtKonandehColumn),String)
            End Get
            Set
                Me(Me.tablesanad1.SabtKonandehColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_sNull() As Boolean
            Return Me.IsNull(Me.tablesanad1.date_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_sNull()
            Me(Me.tablesanad1.date_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssharhNull() As Boolean
            Return Me.IsNull(Me.tablesanad1.sharhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsharhNull()
            Me(Me.tablesanad1.sharhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstarazNull() As Boolean
            Return Me.IsNull(Me.tablesanad1.tarazColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettarazNull()
            Me(Me.tablesanad1.tarazColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issabt_mNull() As Boolean
            Return Me.IsNull(Me.tablesanad1.sabt_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsabt_mNull()
            Me(Me.tablesanad1.sabt_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issabt_gNull() As Boolean
            Return Me.IsNull(Me.tablesanad1.sabt_gColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsabt_gNull()
            Me(Me.tablesanad1.sabt_gColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issum_badNull() As Boolean
            Return Me.IsNull(Me.tablesanad1.sum_badColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsum_badNull()
            Me(Me.tablesanad1.sum_badColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issum_basNull() As Boolean
            Return Me.IsNull(Me.tablesanad1.sum_basColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsum_basNull()
            Me(Me.tablesanad1.sum_basColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsekhtalafNull() As Boolean
            Return Me.IsNull(Me.tablesanad1.ekhtalafColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetekhtalafNull()
            Me(Me.tablesanad1.ekhtalafColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsidNull() As Boolean
            Return Me.IsNull(Me.tablesanad1.idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetidNull()
            Me(Me.tablesanad1.idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnoeNull() As Boolean
            Return Me.IsNull(Me.tablesanad1.noeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnoeNull()
            Me(Me.tablesanad1.noeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_salNull() As Boolean
            Return Me.IsNull(Me.tablesanad1.code_salColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_salNull()
            Me(Me.tablesanad1.code_salColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class sanad2Row
        Inherits Global.System.Data.DataRow
        
        Private tablesanad2 As sanad2DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesanad2 = CType(Me.Table,sanad2DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property salmali() As Integer
            Get
                Return CType(Me(Me.tablesanad2.salmaliColumn),Integer)
            End Get
            Set
                Me(Me.tablesanad2.salmaliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_s() As Integer
            Get
                Return CType(Me(Me.tablesanad2.code_sColumn),Integer)
            End Get
            Set
                Me(Me.tablesanad2.code_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property r() As Integer
            Get
                Return CType(Me(Me.tablesanad2.rColumn),Integer)
            End Get
            Set
                Me(Me.tablesanad2.rColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_h() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_hColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_h' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_hColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_g() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_gColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_g' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_gColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_k() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_kColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_k' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_mColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_tColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_mh() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_mhColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_mh' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_mhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sharh_articl() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.sharh_articlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sharh_articl' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.sharh_articlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_bad() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.mab_badColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_bad' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.mab_badColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_bas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.mab_basColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_bas' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.mab_basColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_h_m() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_h_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_h_m' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_h_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_h_m() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.name_h_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_h_m' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.name_h_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sh_atf() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.sh_atfColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sh_atf' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.sh_atfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property noe_atf() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.noe_atfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'noe_atf' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.noe_atfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property shomare() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.shomareColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'shomare' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.shomareColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dae_ch() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.dae_chColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dae_ch' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.dae_chColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hd() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_hdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hd' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_hdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_gd() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_gdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_gd' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_gdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_kd() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_kdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_kd' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_kdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_md() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_mdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_md' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_mdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_td() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_tdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_td' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_tdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vagh() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.vaghColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vagh' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.vaghColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_a() As String
            Get
                Return CType(Me(Me.tablesanad2.code_aColumn),String)
            End Get
            Set
                Me(Me.tablesanad2.code_aColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sh() As String
            Get
                Return CType(Me(Me.tablesanad2.code_shColumn),String)
            End Get
            Set
                Me(Me.tablesanad2.code_shColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_b() As String
            Get
                Return CType(Me(Me.tablesanad2.code_bColumn),String)
            End Get
            Set
                Me(Me.tablesanad2.code_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_da() As String
            Get
                Return CType(Me(Me.tablesanad2.code_daColumn),String)
            End Get
            Set
                Me(Me.tablesanad2.code_daColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_dy() As String
            Get
                Return CType(Me(Me.tablesanad2.code_dyColumn),String)
            End Get
            Set
                Me(Me.tablesanad2.code_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property chek() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.chekColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chek' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.chekColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sh_fish() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.sh_fishColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sh_fish' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.sh_fishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t2d() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_t2dColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t2d' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_t2dColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_t2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t2' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_goroh() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_gorohColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_goroh' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_gorohColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_zirgoroh() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_zirgorohColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_zirgoroh' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_zirgorohColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_goroh_d() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_goroh_dColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_goroh_d' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_goroh_dColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_zirgoroh_d() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.code_zirgoroh_dColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_zirgoroh_d' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.code_zirgoroh_dColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DateSabt() As String
            Get
                Return CType(Me(Me.tablesanad2.DateSabtColumn),String)
            End Get
            Set
                Me(Me.tablesanad2.DateSabtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Ersal() As String
            Get
                Return CType(Me(Me.tablesanad2.ErsalColumn),String)
            End Get
            Set
                Me(Me.tablesanad2.ErsalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Telephone() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.TelephoneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Telephone' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.TelephoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Adres() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.AdresColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Adres' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.AdresColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ShomareSheba() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.ShomareShebaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShomareSheba' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.ShomareShebaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nazadebank() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad2.NazadebankColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nazadebank' in table 'sanad2' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad2.NazadebankColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hNull() As Boolean
            Return Me.IsNull(Me.tablesanad2.code_hColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hNull()
            Me(Me.tablesanad2.code_hColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
