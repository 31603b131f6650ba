Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tafrig_bodje_10Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_tColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_t2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_t2' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hk() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_hkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hk' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_hkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_k() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.name_kColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_k' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.name_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hm() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_hmColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hm' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_hmColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_m() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.name_mColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_m' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.name_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_ht() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_htColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_ht' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_htColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_t() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.name_tColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_t' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.name_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_h_t2() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_h_t2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_h_t2' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_h_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_t2() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.name_t2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_t2' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.name_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sahme_etabarat_jari() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.sahme_etabarat_jariColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sahme_etabarat_jari' in table 'tafrig_bodje_10' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.sahme_etabarat_jariColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sahme_etabarat_omrani() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.sahme_etabarat_omraniColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sahme_etabarat_omrani' in table 'tafrig_bodje_10' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.sahme_etabarat_omraniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_boje_p() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.mab_boje_pColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_boje_p' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.mab_boje_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_boje_m() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.mab_boje_mColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_boje_m' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.mab_boje_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_boje_motamem_p() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.mab_boje_motamem_pColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_boje_motamem_p' in table 'tafrig_bodje_10' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.mab_boje_motamem_pColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property mab_boje_motamem() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.mab_boje_motamemColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'mab_boje_motamem' in table 'tafrig_bodje_10' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.mab_boje_motamemColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_a() As String
            Get
                Return CType(Me(Me.tabletafrig_bodje_10.code_aColumn),String)
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_aColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sh() As String
            Get
                Return CType(Me(Me.tabletafrig_bodje_10.code_shColumn),String)
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_shColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_b() As String
            Get
                Return CType(Me(Me.tabletafrig_bodje_10.code_bColumn),String)
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_da() As String
            Get
                Return CType(Me(Me.tabletafrig_bodje_10.code_daColumn),String)
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_daColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_dy() As String
            Get
                Return CType(Me(Me.tabletafrig_bodje_10.code_dyColumn),String)
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_gv() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_gvColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_gv' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_gvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_zv() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_zvColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_zv' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_zvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m1() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_m1Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m1' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_m1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m2() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_m2Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m2' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_m2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m3() As Short
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_m3Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_m3' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_m3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_hv() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.code_hvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'code_hv' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.code_hvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name_hv() As String
            Get
                Try 
                    Return CType(Me(Me.tabletafrig_bodje_10.name_hvColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name_hv' in table 'tafrig_bodje_10' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletafrig_bodje_10.name_hvColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_gNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_gColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_gNull()
            Me(Me.tabletafrig_bodje_10.code_gColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_kNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_kColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_kNull()
            Me(Me.tabletafrig_bodje_10.code_kColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_mNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_mNull()
            Me(Me.tabletafrig_bodje_10.code_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_tNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_tColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_tNull()
            Me(Me.tabletafrig_bodje_10.code_tColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_t2Null() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_t2Null()
            Me(Me.tabletafrig_bodje_10.code_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hkNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_hkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hkNull()
            Me(Me.tabletafrig_bodje_10.code_hkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_kNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.name_kColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_kNull()
            Me(Me.tabletafrig_bodje_10.name_kColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hmNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_hmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hmNull()
            Me(Me.tabletafrig_bodje_10.code_hmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_mNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.name_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_mNull()
            Me(Me.tabletafrig_bodje_10.name_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_htNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_htColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_htNull()
            Me(Me.tabletafrig_bodje_10.code_htColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_tNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.name_tColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_tNull()
            Me(Me.tabletafrig_bodje_10.name_tColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_h_t2Null() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_h_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_h_t2Null()
            Me(Me.tabletafrig_bodje_10.code_h_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_t2Null() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.name_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_t2Null()
            Me(Me.tabletafrig_bodje_10.name_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issahme_etabarat_jariNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.sahme_etabarat_jariColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsahme_etabarat_jariNull()
            Me(Me.tabletafrig_bodje_10.sahme_etabarat_jariColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Issahme_etabarat_omraniNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.sahme_etabarat_omraniColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setsahme_etabarat_omraniNull()
            Me(Me.tabletafrig_bodje_10.sahme_etabarat_omraniColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_boje_pNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.mab_boje_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_boje_pNull()
            Me(Me.tabletafrig_bodje_10.mab_boje_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_boje_mNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.mab_boje_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_boje_mNull()
            Me(Me.tabletafrig_bodje_10.mab_boje_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_boje_motamem_pNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.mab_boje_motamem_pColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_boje_motamem_pNull()
            Me(Me.tabletafrig_bodje_10.mab_boje_motamem_pColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismab_boje_motamemNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.mab_boje_motamemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmab_boje_motamemNull()
            Me(Me.tabletafrig_bodje_10.mab_boje_motamemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_gvNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_gvColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_gvNull()
            Me(Me.tabletafrig_bodje_10.code_gvColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_zvNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_zvColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_zvNull()
            Me(Me.tabletafrig_bodje_10.code_zvColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_m1Null() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_m1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_m1Null()
            Me(Me.tabletafrig_bodje_10.code_m1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_m2Null() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_m2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_m2Null()
            Me(Me.tabletafrig_bodje_10.code_m2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_m3Null() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_m3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_m3Null()
            Me(Me.tabletafrig_bodje_10.code_m3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_hvNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.code_hvColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hvNull()
            Me(Me.tabletafrig_bodje_10.code_hvColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_hvNull() As Boolean
            Return Me.IsNull(Me.tabletafrig_bodje_10.name_hvColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_hvNull()
            Me(Me.tabletafrig_bodje_10.name_hvColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class sanad_kol2Row
        Inherits Global.System.Data.DataRow
        
        Private tablesanad_kol2 As sanad_kol2DataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesanad_kol2 = CType(Me.Table,sanad_kol2DataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property salmali() As Integer
            Get
                Return CType(Me(Me.tablesanad_kol2.salmaliColumn),Integer)
            End Get
            Set
                Me(Me.tablesanad_kol2.salmaliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_s() As Integer
            Get
                Return CType(Me(Me.tablesanad_kol2.code_sColumn),Integer)
            End Get
            Set
                Me(Me.tablesanad_kol2.code_sColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
