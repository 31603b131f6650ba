Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetSanad
    Inherits Global.System.Data.DataSet
    
    Partial Public Class amalkarh_amar_hazine_tafziliDeh2ShowRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_mColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_tColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_t2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t2' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_goroh() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_gorohColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_goroh' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_gorohColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_zirgoroh() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_zirgorohColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_zirgoroh' in table 'amalkarh_amar_hazine_tafziliDeh2Show"& _ 
                            "' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_zirgorohColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_m1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m1' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_m1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_m2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m2' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_m2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_m3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m3' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_m3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_bad() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.mab_badColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_bad' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.mab_badColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_bas() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.mab_basColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_bas' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.mab_basColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hk() As String
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_hkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hk' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_hkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_k() As String
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_kColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_k' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hm() As String
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_hmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hm' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_hmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_mh() As String
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_mhColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_mh' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_mhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_ht() As String
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_htColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_ht' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_htColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_t() As String
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_tColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_t' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_h_t2() As String
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_h_t2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_h_t2' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_h_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_t2() As String
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_t2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_t2' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_boje() As String
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_bojeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_boje' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_bojeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_zv() As String
            Get
                Try 
                    Return CType(Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_zvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_zv' in table 'amalkarh_amar_hazine_tafziliDeh2Show' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_zvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_gNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_gColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_gNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_gColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_kNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_kColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_kNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_kColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_mNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_mNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_tNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_tColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_tNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_tColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_t2Null() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_t2Null()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_gorohNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_gorohColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_gorohNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_gorohColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_zirgorohNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_zirgorohColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_zirgorohNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_zirgorohColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_m1Null() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_m1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_m1Null()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_m1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_m2Null() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_m2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_m2Null()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_m2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_m3Null() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_m3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_m3Null()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_m3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_badNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.mab_badColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_badNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.mab_badColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_basNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.mab_basColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_basNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.mab_basColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hkNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_hkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hkNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_hkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_kNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_kColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_kNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_kColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hmNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_hmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hmNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_hmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_mhNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_mhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_mhNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_mhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_htNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_htColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_htNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_htColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_tNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_tColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_tNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_tColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_h_t2Null() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_h_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_h_t2Null()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_h_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_t2Null() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_t2Null()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_bojeNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_bojeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_bojeNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.code_bojeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_zvNull() As Boolean
            Return Me.IsNull(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_zvColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_zvNull()
            Me(Me.tableamalkarh_amar_hazine_tafziliDeh2Show.name_zvColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class FactorFensaroRow
        Inherits Global.System.Data.DataRow
        
        Private tableFactorFensaro As FactorFensaroDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableFactorFensaro = CType(Me.Table,FactorFensaroDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NameDeh() As String
            Get
                Try 
                    Return CType(Me(Me.tableFactorFensaro.NameDehColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NameDeh' in table 'FactorFensaro' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFactorFensaro.NameDehColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableFactorFensaro.mabColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab' in table 'FactorFensaro' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFactorFensaro.mabColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property shhesab() As String
            Get
                Try 
                    Return CType(Me(Me.tableFactorFensaro.shhesabColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'shhesab' in table 'FactorFensaro' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableFactorFensaro.shhesabColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameDehNull() As Boolean
            Return Me.IsNull(Me.tableFactorFensaro.NameDehColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameDehNull()
            Me(Me.tableFactorFensaro.NameDehColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmabNull() As Boolean
            Return Me.IsNull(Me.tableFactorFensaro.mabColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmabNull()
            Me(Me.tableFactorFensaro.mabColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsshhesabNull() As Boolean
            Return Me.IsNull(Me.tableFactorFensaro.shhesabColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetshhesabNull()
            Me(Me.tableFactorFensaro.shhesabColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class View_3RowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As View_3Row
        
        Private eventAction As Global.System.Data.DataRowAction
        
    End Class
    
End Class
