Option Compare Text

Option Strict Off
Option Explicit On

Partial Public Class DataSetSanad
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class sanadRow
        Inherits Global.System.Data.DataRow
        
        Private tablesanad As sanadDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesanad = CType(Me.Table,sanadDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property salmali() As Integer
            Get
                Return CType(Me(Me.tablesanad.salmaliColumn),Integer)
            End Get
            Set
                Me(Me.tablesanad.salmaliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_s() As Integer
            Get
                Return CType(Me(Me.tablesanad.code_sColumn),Integer)
            End Get
            Set
                Me(Me.tablesanad.code_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_s() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.date_sColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_s' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.date_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sharh() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.sharhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sharh' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.sharhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property taraz() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesanad.tarazColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'taraz' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.tarazColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sabt_m() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesanad.sabt_mColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sabt_m' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.sabt_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sabt_g() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesanad.sabt_gColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sabt_g' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.sabt_gColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sum_bad() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad.sum_badColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sum_bad' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.sum_badColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sum_bas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad.sum_basColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sum_bas' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.sum_basColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ekhtalaf() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad.ekhtalafColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ekhtalaf' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.ekhtalafColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property r() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.rColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'r' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.rColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_h() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_hColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_h' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_hColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_g() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_gColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_g' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_gColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_k() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_kColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_k' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_mColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_tColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_mh() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_mhColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_mh' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_mhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sharh_articl() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.sharh_articlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sharh_articl' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.sharh_articlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_bad() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad.mab_badColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_bad' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.mab_badColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_bas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad.mab_basColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_bas' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.mab_basColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_m() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.name_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_m' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.name_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_ma() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.name_maColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_ma' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.name_maColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.idColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property noe() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.noeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'noe' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.noeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property noe_bad_bas() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.noe_bad_basColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'noe_bad_bas' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.noe_bad_basColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_h_m() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_h_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_h_m' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_h_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_h_m() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.name_h_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_h_m' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.name_h_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sal() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_salColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_sal' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_salColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sh_atf() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.sh_atfColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sh_atf' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.sh_atfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property noe_atf() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.noe_atfColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'noe_atf' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.noe_atfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property shomare() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablesanad.shomareColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'shomare' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.shomareColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dae_ch() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.dae_chColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dae_ch' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.dae_chColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hd() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_hdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hd' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_hdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_gd() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_gdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_gd' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_gdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_kd() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_kdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_kd' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_kdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_md() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_mdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_md' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_mdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_td() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_tdColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_td' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_tdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vagh() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.vaghColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vagh' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.vaghColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_a() As String
            Get
                Return CType(Me(Me.tablesanad.code_aColumn),String)
            End Get
            Set
                Me(Me.tablesanad.code_aColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sh() As String
            Get
                Return CType(Me(Me.tablesanad.code_shColumn),String)
            End Get
            Set
                Me(Me.tablesanad.code_shColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_b() As String
            Get
                Return CType(Me(Me.tablesanad.code_bColumn),String)
            End Get
            Set
                Me(Me.tablesanad.code_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_da() As String
            Get
                Return CType(Me(Me.tablesanad.code_daColumn),String)
            End Get
            Set
                Me(Me.tablesanad.code_daColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_dy() As String
            Get
                Return CType(Me(Me.tablesanad.code_dyColumn),String)
            End Get
            Set
                Me(Me.tablesanad.code_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property chek() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesanad.chekColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chek' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.chekColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sh_fish() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.sh_fishColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sh_fish' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.sh_fishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_t2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t2' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_goroh() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_gorohColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_goroh' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_gorohColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_zirgoroh() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesanad.code_zirgorohColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_zirgoroh' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.code_zirgorohColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_vabaste() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.name_vabasteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_vabaste' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.name_vabasteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DataColumn1() As String
            Get
                Try 
                    Return CType(Me(Me.tablesanad.DataColumn1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DataColumn1' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.DataColumn1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property bada() As Double
            Get
                Try 
                    Return CType(Me(Me.tablesanad.badaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'bada' in table 'sanad' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesanad.badaColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
