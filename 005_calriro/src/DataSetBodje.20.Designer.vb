Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class DataSetBodje
    Inherits Global.System.Data.DataSet
    
    Partial Public Class budje_pishnahadi_hazineomrani_manabetamin_showRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_hkNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_hkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_kNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_kColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_kNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_kColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_htNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_htColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_htNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_htColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_tNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_tColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_tNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_tColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_h_t2Null() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_h_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_h_t2Null()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_h_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isname_t2Null() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setname_t2Null()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.name_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssalmaliNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.salmaliColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsalmaliNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.salmaliColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_gNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_gColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_gNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_gColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_kNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_kColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_kNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_kColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_mNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_mNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_tNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_tColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_tNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_tColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_aNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_aColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_aNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_aColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_shNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_shColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_shNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_shColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_bNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_bColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_bNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_bColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_daNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_daColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_daNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_daColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_dyNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_dyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_dyNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_dyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Iscode_t2Null() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_t2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setcode_t2Null()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.code_t2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_manbae_taminNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.pi_manbae_taminColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_manbae_taminNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.pi_manbae_taminColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ispi_etabar_pishnahadiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.pi_etabar_pishnahadiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setpi_etabar_pishnahadiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.pi_etabar_pishnahadiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_manbae_taminNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.ms_manbae_taminColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_manbae_taminNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.ms_manbae_taminColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isms_etabar_pishnahadiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.ms_etabar_pishnahadiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setms_etabar_pishnahadiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.ms_etabar_pishnahadiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_manbae_taminNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.mt_manbae_taminColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_manbae_taminNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.mt_manbae_taminColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ismt_etabar_pishnahadiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.mt_etabar_pishnahadiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setmt_etabar_pishnahadiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.mt_etabar_pishnahadiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_manbae_taminNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.p_mt_manbae_taminColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_manbae_taminNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.p_mt_manbae_taminColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isp_mt_etabar_pishnahadiNull() As Boolean
            Return Me.IsNull(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.p_mt_etabar_pishnahadiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setp_mt_etabar_pishnahadiNull()
            Me(Me.tablebudje_pishnahadi_hazineomrani_manabetamin_show.p_mt_etabar_pishnahadiColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class budje_pishnahadi_hazineomraniRow
        Inherits Global.System.Data.DataRow
        
        Private tablebudje_pishnahadi_hazineomrani As budje_pishnahadi_hazineomraniDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablebudje_pishnahadi_hazineomrani = CType(Me.Table,budje_pishnahadi_hazineomraniDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property salmali() As Integer
            Get
                Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.salmaliColumn),Integer)
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.salmaliColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_g() As Integer
            Get
                Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.code_gColumn),Integer)
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.code_gColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_k() As Integer
            Get
                Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.code_kColumn),Integer)
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.code_kColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_m() As Integer
            Get
                Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.code_mColumn),Integer)
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.code_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t() As Integer
            Get
                Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.code_tColumn),Integer)
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.code_tColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_t2() As Integer
            Get
                Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.code_t2Column),Integer)
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.code_t2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_a() As String
            Get
                Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.code_aColumn),String)
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.code_aColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_sh() As String
            Get
                Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.code_shColumn),String)
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.code_shColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_b() As String
            Get
                Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.code_bColumn),String)
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.code_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_da() As String
            Get
                Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.code_daColumn),String)
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.code_daColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property code_dy() As String
            Get
                Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.code_dyColumn),String)
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.code_dyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_salshoro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_salshoroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_salshoro' in table 'budje_pishnahadi_hazineomrani' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_salshoroColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_salpayan() As Decimal
            Get
                Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_salpayanColumn),Decimal)
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_salpayanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_modateejra() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_modateejraColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_modateejra' in table 'budje_pishnahadi_hazineomrani' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_modateejraColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_olaviat() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_olaviatColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_olaviat' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_olaviatColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_address() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_addressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_address' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_addressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_karfarma() As String
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_karfarmaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_karfarma' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_karfarmaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_paymani() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_paymaniColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_paymani' in table 'budje_pishnahadi_hazineomrani' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_paymaniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_amani() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_amaniColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_amani' in table 'budje_pishnahadi_hazineomrani' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_amaniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_garardadi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_garardadiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_garardadi' in table 'budje_pishnahadi_hazineomrani' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_garardadiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_sayer() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_sayerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_sayer' in table 'budje_pishnahadi_hazineomrani' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_sayerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_moamalati() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_moamalatiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_moamalati' in table 'budje_pishnahadi_hazineomrani' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_moamalatiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_tamalok() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_tamalokColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_tamalok' in table 'budje_pishnahadi_hazineomrani' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_tamalokColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_ejrayi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_ejrayiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_ejrayi' in table 'budje_pishnahadi_hazineomrani' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_ejrayiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_jadid() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_jadidColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_jadid' in table 'budje_pishnahadi_hazineomrani' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_jadidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_nimasakhte() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_nimasakhteColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_nimasakhte' in table 'budje_pishnahadi_hazineomrani' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_nimasakhteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pi_mostamer() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.pi_mostamerColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pi_mostamer' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.pi_mostamerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ms_salshoro() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablebudje_pishnahadi_hazineomrani.ms_salshoroColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ms_salshoro' in table 'budje_pishnahadi_hazineomrani' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablebudje_pishnahadi_hazineomrani.ms_salshoroColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
