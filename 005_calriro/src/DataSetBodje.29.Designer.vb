Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class serch_hasab_tafrig_tafzelRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_aNull() As Boolean
            Return Me.IsNull(Me.tableserch_hasab_tafrig_tafzel.code_aColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_aNull()
            Me(Me.tableserch_hasab_tafrig_tafzel.code_aColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_shNull() As Boolean
            Return Me.IsNull(Me.tableserch_hasab_tafrig_tafzel.code_shColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_shNull()
            Me(Me.tableserch_hasab_tafrig_tafzel.code_shColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_bNull() As Boolean
            Return Me.IsNull(Me.tableserch_hasab_tafrig_tafzel.code_bColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_bNull()
            Me(Me.tableserch_hasab_tafrig_tafzel.code_bColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_daNull() As Boolean
            Return Me.IsNull(Me.tableserch_hasab_tafrig_tafzel.code_daColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_daNull()
            Me(Me.tableserch_hasab_tafrig_tafzel.code_daColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_dyNull() As Boolean
            Return Me.IsNull(Me.tableserch_hasab_tafrig_tafzel.code_dyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_dyNull()
            Me(Me.tableserch_hasab_tafrig_tafzel.code_dyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_t2Null() As Boolean
            Return Me.IsNull(Me.tableserch_hasab_tafrig_tafzel.code_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_t2Null()
            Me(Me.tableserch_hasab_tafrig_tafzel.code_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_t2Null() As Boolean
            Return Me.IsNull(Me.tableserch_hasab_tafrig_tafzel.name_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_t2Null()
            Me(Me.tableserch_hasab_tafrig_tafzel.name_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_h_t2Null() As Boolean
            Return Me.IsNull(Me.tableserch_hasab_tafrig_tafzel.code_h_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_h_t2Null()
            Me(Me.tableserch_hasab_tafrig_tafzel.code_h_t2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class show_moror_dasta_chekRow
        Inherits Global.System.Data.DataRow
        
        Private tableshow_moror_dasta_chek As show_moror_dasta_chekDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableshow_moror_dasta_chek = CType(Me.Table,show_moror_dasta_chekDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property salmali() As Integer
            Get
                Return CType(Me(Me.tableshow_moror_dasta_chek.salmaliColumn),Integer)
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.salmaliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hb() As String
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.code_hbColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hb' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_hbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_hb() As String
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.name_hbColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_hb' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.name_hbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_gb() As Integer
            Get
                Return CType(Me(Me.tableshow_moror_dasta_chek.code_gbColumn),Integer)
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_gbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_kb() As Integer
            Get
                Return CType(Me(Me.tableshow_moror_dasta_chek.code_kbColumn),Integer)
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_kbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_mb() As Integer
            Get
                Return CType(Me(Me.tableshow_moror_dasta_chek.code_mbColumn),Integer)
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_mbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_tb() As Integer
            Get
                Return CType(Me(Me.tableshow_moror_dasta_chek.code_tbColumn),Integer)
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_tbColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_d() As Integer
            Get
                Return CType(Me(Me.tableshow_moror_dasta_chek.code_dColumn),Integer)
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_dColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_d() As String
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.name_dColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_d' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.name_dColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mablag() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.mablagColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mablag' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.mablagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_ch() As String
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.date_chColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_ch' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.date_chColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vazeat() As String
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.vazeatColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vazeat' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.vazeatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_dar() As String
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.code_darColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_dar' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_darColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_dar() As String
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.name_darColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_dar' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.name_darColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_g_dar() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.code_g_darColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_g_dar' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_g_darColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_k_dar() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.code_k_darColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_k_dar' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_k_darColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m_dar() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.code_m_darColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m_dar' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_m_darColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t_dar() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.code_t_darColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t_dar' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_t_darColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sh_chek() As Decimal
            Get
                Return CType(Me(Me.tableshow_moror_dasta_chek.sh_chekColumn),Decimal)
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.sh_chekColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property r() As Decimal
            Get
                Return CType(Me(Me.tableshow_moror_dasta_chek.rColumn),Decimal)
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.rColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_s() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.code_sColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_s' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_a() As String
            Get
                Return CType(Me(Me.tableshow_moror_dasta_chek.code_aColumn),String)
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_aColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sh() As String
            Get
                Return CType(Me(Me.tableshow_moror_dasta_chek.code_shColumn),String)
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_shColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_b() As String
            Get
                Return CType(Me(Me.tableshow_moror_dasta_chek.code_bColumn),String)
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_da() As String
            Get
                Return CType(Me(Me.tableshow_moror_dasta_chek.code_daColumn),String)
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_daColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_dy() As String
            Get
                Return CType(Me(Me.tableshow_moror_dasta_chek.code_dyColumn),String)
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t2b() As Integer
            Get
                Return CType(Me(Me.tableshow_moror_dasta_chek.code_t2bColumn),Integer)
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_t2bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_v() As String
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.code_vColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_v' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.code_vColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_v() As String
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.name_vColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_v' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.name_vColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vagh() As String
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.vaghColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vagh' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.vaghColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mablagd() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.mablagdColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mablagd' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.mablagdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_chd() As String
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.date_chdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_chd' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.date_chdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property babatd() As String
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.babatdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'babatd' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.babatdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property daryaftkonandehh() As String
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.daryaftkonandehhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'daryaftkonandehh' in table 'show_moror_dasta_chek' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.daryaftkonandehhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property vazeatd() As String
            Get
                Try 
                    Return CType(Me(Me.tableshow_moror_dasta_chek.vazeatdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'vazeatd' in table 'show_moror_dasta_chek' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableshow_moror_dasta_chek.vazeatdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hbNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.code_hbColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hbNull()
            Me(Me.tableshow_moror_dasta_chek.code_hbColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_hbNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.name_hbColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_hbNull()
            Me(Me.tableshow_moror_dasta_chek.name_hbColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_dNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.name_dColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_dNull()
            Me(Me.tableshow_moror_dasta_chek.name_dColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmablagNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.mablagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmablagNull()
            Me(Me.tableshow_moror_dasta_chek.mablagColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_chNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.date_chColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_chNull()
            Me(Me.tableshow_moror_dasta_chek.date_chColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvazeatNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.vazeatColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetvazeatNull()
            Me(Me.tableshow_moror_dasta_chek.vazeatColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_darNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.code_darColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_darNull()
            Me(Me.tableshow_moror_dasta_chek.code_darColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_darNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.name_darColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_darNull()
            Me(Me.tableshow_moror_dasta_chek.name_darColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_g_darNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.code_g_darColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_g_darNull()
            Me(Me.tableshow_moror_dasta_chek.code_g_darColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_k_darNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.code_k_darColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_k_darNull()
            Me(Me.tableshow_moror_dasta_chek.code_k_darColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_m_darNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.code_m_darColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_m_darNull()
            Me(Me.tableshow_moror_dasta_chek.code_m_darColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_t_darNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.code_t_darColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_t_darNull()
            Me(Me.tableshow_moror_dasta_chek.code_t_darColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_sNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.code_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_sNull()
            Me(Me.tableshow_moror_dasta_chek.code_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_vNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.code_vColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_vNull()
            Me(Me.tableshow_moror_dasta_chek.code_vColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_vNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.name_vColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_vNull()
            Me(Me.tableshow_moror_dasta_chek.name_vColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsvaghNull() As Boolean
            Return Me.IsNull(Me.tableshow_moror_dasta_chek.vaghColumn)
        End Function
        
    End Class
    
End Class
