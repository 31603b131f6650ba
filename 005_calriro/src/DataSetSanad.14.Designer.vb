Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetSanad
    Inherits Global.System.Data.DataSet
    
    Partial Public Class EmzaRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEm2Null() As Boolean
            Return Me.IsNull(Me.tableEmza.Em2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEm2Null()
            Me(Me.tableEmza.Em2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEm3Null() As Boolean
            Return Me.IsNull(Me.tableEmza.Em3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEm3Null()
            Me(Me.tableEmza.Em3Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class ChapSanadKoliRow
        Inherits Global.System.Data.DataRow
        
        Private tableChapSanadKoli As ChapSanadKoliDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableChapSanadKoli = CType(Me.Table,ChapSanadKoliDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property noesanad() As String
            Get
                Try 
                    Return CType(Me(Me.tableChapSanadKoli.noesanadColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'noesanad' in table 'ChapSanadKoli' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChapSanadKoli.noesanadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_s() As Integer
            Get
                Return CType(Me(Me.tableChapSanadKoli.code_sColumn),Integer)
            End Get
            Set
                Me(Me.tableChapSanadKoli.code_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property date_s() As String
            Get
                Try 
                    Return CType(Me(Me.tableChapSanadKoli.date_sColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'date_s' in table 'ChapSanadKoli' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChapSanadKoli.date_sColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property r() As Integer
            Get
                Return CType(Me(Me.tableChapSanadKoli.rColumn),Integer)
            End Get
            Set
                Me(Me.tableChapSanadKoli.rColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_h_m() As String
            Get
                Try 
                    Return CType(Me(Me.tableChapSanadKoli.code_h_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_h_m' in table 'ChapSanadKoli' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChapSanadKoli.code_h_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_h_m() As String
            Get
                Try 
                    Return CType(Me(Me.tableChapSanadKoli.name_h_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_h_m' in table 'ChapSanadKoli' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChapSanadKoli.name_h_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sharh() As String
            Get
                Try 
                    Return CType(Me(Me.tableChapSanadKoli.sharhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sharh' in table 'ChapSanadKoli' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChapSanadKoli.sharhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sharh_articl() As String
            Get
                Try 
                    Return CType(Me(Me.tableChapSanadKoli.sharh_articlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sharh_articl' in table 'ChapSanadKoli' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChapSanadKoli.sharh_articlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_bad() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableChapSanadKoli.mab_badColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_bad' in table 'ChapSanadKoli' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChapSanadKoli.mab_badColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_bas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableChapSanadKoli.mab_basColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_bas' in table 'ChapSanadKoli' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChapSanadKoli.mab_basColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property taraz() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableChapSanadKoli.tarazColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'taraz' in table 'ChapSanadKoli' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChapSanadKoli.tarazColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property shomareA() As String
            Get
                Try 
                    Return CType(Me(Me.tableChapSanadKoli.shomareAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'shomareA' in table 'ChapSanadKoli' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableChapSanadKoli.shomareAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property salmali() As Integer
            Get
                Return CType(Me(Me.tableChapSanadKoli.salmaliColumn),Integer)
            End Get
            Set
                Me(Me.tableChapSanadKoli.salmaliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnoesanadNull() As Boolean
            Return Me.IsNull(Me.tableChapSanadKoli.noesanadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnoesanadNull()
            Me(Me.tableChapSanadKoli.noesanadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isdate_sNull() As Boolean
            Return Me.IsNull(Me.tableChapSanadKoli.date_sColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setdate_sNull()
            Me(Me.tableChapSanadKoli.date_sColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_h_mNull() As Boolean
            Return Me.IsNull(Me.tableChapSanadKoli.code_h_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_h_mNull()
            Me(Me.tableChapSanadKoli.code_h_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_h_mNull() As Boolean
            Return Me.IsNull(Me.tableChapSanadKoli.name_h_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_h_mNull()
            Me(Me.tableChapSanadKoli.name_h_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssharhNull() As Boolean
            Return Me.IsNull(Me.tableChapSanadKoli.sharhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsharhNull()
            Me(Me.tableChapSanadKoli.sharhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issharh_articlNull() As Boolean
            Return Me.IsNull(Me.tableChapSanadKoli.sharh_articlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsharh_articlNull()
            Me(Me.tableChapSanadKoli.sharh_articlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_badNull() As Boolean
            Return Me.IsNull(Me.tableChapSanadKoli.mab_badColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_badNull()
            Me(Me.tableChapSanadKoli.mab_badColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_basNull() As Boolean
            Return Me.IsNull(Me.tableChapSanadKoli.mab_basColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_basNull()
            Me(Me.tableChapSanadKoli.mab_basColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstarazNull() As Boolean
            Return Me.IsNull(Me.tableChapSanadKoli.tarazColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettarazNull()
            Me(Me.tableChapSanadKoli.tarazColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsshomareANull() As Boolean
            Return Me.IsNull(Me.tableChapSanadKoli.shomareAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetshomareANull()
            Me(Me.tableChapSanadKoli.shomareAColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class samatRow
        Inherits Global.System.Data.DataRow
        
        Private tablesamat As samatDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesamat = CType(Me.Table,samatDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name1() As String
            Get
                Try 
                    Return CType(Me(Me.tablesamat.name1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name1' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.name1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name2() As String
            Get
                Try 
                    Return CType(Me(Me.tablesamat.name2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name2' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.name2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name3() As String
            Get
                Try 
                    Return CType(Me(Me.tablesamat.name3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name3' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.name3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name4() As String
            Get
                Try 
                    Return CType(Me(Me.tablesamat.name4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name4' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.name4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property samat1() As String
            Get
                Try 
                    Return CType(Me(Me.tablesamat.samat1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'samat1' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.samat1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property samat2() As String
            Get
                Try 
                    Return CType(Me(Me.tablesamat.samat2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'samat2' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.samat2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property samat3() As String
            Get
                Try 
                    Return CType(Me(Me.tablesamat.samat3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'samat3' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.samat3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property samat4() As String
            Get
                Try 
                    Return CType(Me(Me.tablesamat.samat4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'samat4' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.samat4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tayid_karbar() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesamat.tayid_karbarColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tayid_karbar' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.tayid_karbarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tayid_poshtiban() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesamat.tayid_poshtibanColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tayid_poshtiban' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.tayid_poshtibanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kontrol_boje() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesamat.kontrol_bojeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kontrol_boje' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.kontrol_bojeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kotrol_sh_chek() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesamat.kotrol_sh_chekColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kotrol_sh_chek' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.kotrol_sh_chekColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_a() As String
            Get
                Return CType(Me(Me.tablesamat.code_aColumn),String)
            End Get
            Set
                Me(Me.tablesamat.code_aColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sh() As String
            Get
                Return CType(Me(Me.tablesamat.code_shColumn),String)
            End Get
            Set
                Me(Me.tablesamat.code_shColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_b() As String
            Get
                Return CType(Me(Me.tablesamat.code_bColumn),String)
            End Get
            Set
                Me(Me.tablesamat.code_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_da() As String
            Get
                Return CType(Me(Me.tablesamat.code_daColumn),String)
            End Get
            Set
                Me(Me.tablesamat.code_daColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_dy() As String
            Get
                Return CType(Me(Me.tablesamat.code_dyColumn),String)
            End Get
            Set
                Me(Me.tablesamat.code_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kotrol_sh_fish() As String
            Get
                Try 
                    Return CType(Me(Me.tablesamat.kotrol_sh_fishColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kotrol_sh_fish' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.kotrol_sh_fishColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property chap() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesamat.chapColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chap' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.chapColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property new_sanad() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesamat.new_sanadColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'new_sanad' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.new_sanadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property h_v() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesamat.h_vColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'h_v' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.h_vColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property h_m() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesamat.h_mColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'h_m' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.h_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property h_p() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesamat.h_pColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'h_p' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.h_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property h_b() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesamat.h_bColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'h_b' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.h_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property h_ch() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablesamat.h_chColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'h_ch' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.h_chColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property h_c() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesamat.h_cColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'h_c' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.h_cColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property form_main() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesamat.form_mainColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'form_main' in table 'samat' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesamat.form_mainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tadad_chap_barge_chek() As Boolean
            Get
                Return CType(Me(Me.tablesamat.tadad_chap_barge_chekColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.tadad_chap_barge_chekColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AmzakonandeDafater() As Boolean
            Get
                Return CType(Me(Me.tablesamat.AmzakonandeDafaterColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.AmzakonandeDafaterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AmzakonandeTaraz() As Boolean
            Get
                Return CType(Me(Me.tablesamat.AmzakonandeTarazColumn),Boolean)
            End Get
            Set
                Me(Me.tablesamat.AmzakonandeTarazColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
