' Loads one project's proposed budget data into two grids on this form. dg_jadval runs SQL
' filtered by the fiscal year, the organisation codes and the project codes code_g through
' code_t2, so those fields must be set before dg_show1 or dg_show2 is called. noe_filde is joined
' onto column names, so the same queries read a different set of columns for each stage. Option
' Compare Text makes string comparisons in this file ignore case.
Option Compare Text
Imports comboBox_fensaro900411.ComboClass
Imports DevComponents.DotNetBar
Imports System.Reflection.MethodBase
Imports System.Data.OleDb
Imports fensaro_ini_class
Imports System.Data.SqlClient
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ثبتبودجهپیشنهادیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents LabelX31 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX30 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents t2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents تنظیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Public noe_form As String
    ''' <summary>
    ''' Joined straight into the SQL text as a column-name prefix, not passed as a parameter; with a
    ''' prefix of p_, the operation column read is p_name_amaliat.
    ''' </summary>
    Public noe_filde As String
    Private date_form As String
    Public sabt_form As Boolean
    Public flag As Boolean
    Public code_g, code_k, code_m, code_t, code_t2 As Integer
    Dim i As Integer = 0
    Dim code_amaliat, code_vahed As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if disposing the component list throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Runs sql with this year's, this organisation's and the chosen project's keys (code_g ..
    ''' code_t2) as parameters.
    ''' </summary>
    Private Function dg_jadval(ByVal sql As String) As DataTable
        ' Each call builds a command on the connection from ClsFunction.setcon(); Fill opens that
        ' connection if it is closed and closes it again afterwards.
        Dim cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        ' Val reads leading digits only, so "1399x" binds as 1399 and a non-numeric year binds as
        ' 0.
        cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
        ' If(code_a, "") binds Nothing as an empty string, so the parameter always carries a
        ' value.
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        cmd.Parameters.AddWithValue("@code_g", code_g)
        cmd.Parameters.AddWithValue("@code_k", code_k)
        cmd.Parameters.AddWithValue("@code_m", code_m)
        cmd.Parameters.AddWithValue("@code_t", code_t)
        cmd.Parameters.AddWithValue("@code_t2", code_t2)
        Dim dt As New DataTable
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Padded with spaces so it can be joined into any WHERE clause. Every query that appends it
    ''' needs all eleven parameters, and dg_jadval always adds them.
    ''' </summary>
    Private Const dg_kelid As String = " salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 "

    ''' <summary>
    ''' Lists the operations of the chosen project for this stage (noe_filde) in DataGridView2:
    ''' operation, unit, quantity, unit cost, total, and the operation and unit codes that the
    ''' grid's click handlers read from cells 5 and 6.
    ''' </summary>
    Private Sub dg_show2()
        ' isnull turns a missing quantity or unit cost into 0, so the product column is 0 rather
        ' than NULL; a quantity of 3 at 250 gives a total of 750. The amaliat>0 filter drops rows
        ' that have no operation.
        Dim dt As DataTable = dg_jadval("select " & noe_filde & "name_amaliat, " & noe_filde & "name_vahed, isnull(" & noe_filde & "magdar,0), isnull(" & noe_filde & "hazinevahed,0), " &
            " isnull(" & noe_filde & "magdar,0)*isnull(" & noe_filde & "hazinevahed,0), " & noe_filde & "amaliat, " & noe_filde & "vahed " &
            " from budje_pishnahadi_hazineomrani_amaliatproge_show where " & noe_filde & "amaliat>0 and " & dg_kelid & " order by " & noe_filde & "amaliat")
        ' Clearing first makes a repeated call replace the rows instead of appending to them.
        DataGridView2.Rows.Clear()
        For Each r As DataRow In dt.Rows
            ' The three amounts go through Val to become numbers, while the operation and unit
            ' codes stay as strings.
            DataGridView2.Rows.Add(Trim(r(0).ToString), Trim(r(1).ToString), Val(r(2).ToString), Val(r(3).ToString), Val(r(4).ToString), r(5).ToString, r(6).ToString)
        Next
    End Sub

    ''' <summary>
    ''' Lists the funding sources of the chosen project for this stage (noe_filde) in DataGridView1:
    ''' source, earlier years' and last year's performance, proposed credit, credit needed in later
    ''' years and their sum; the last row holds the column totals (sabt_manabe_tamin keeps it so).
    ''' </summary>
    Private Sub dg_show1()
        ' Only the source name and the proposed credit are read with the stage prefix; the
        ' performance and later-year columns are the same for every stage. A NULL source also
        ' fails the <>'' test, so such rows are skipped.
        Dim dt As DataTable = dg_jadval("select " & noe_filde & "manbae_tamin, amalkardSalhagabl, amalkardSalgabl, isnull(" & noe_filde & "etabar_pishnahadi,0), etebarsalbad " &
            " from budje_pishnahadi_hazineomrani_manabetamin where " & noe_filde & "manbae_tamin<>'' and " & dg_kelid)
        DataGridView1.Rows.Clear()
        ' Indices 1 to 5 line up with the grid's numeric columns; index 0 is never used.
        Dim jam(5) As Double
        For Each r As DataRow In dt.Rows
            ' A NULL column becomes an empty string through ToString, and Val turns that into 0.
            Dim m() As Double = {0, Val(r(1).ToString), Val(r(2).ToString), Val(r(3).ToString), Val(r(4).ToString), 0}
            ' The row sum takes all four amounts; for example, 100 + 200 + 300 + 50 gives 650.
            m(5) = m(1) + m(2) + m(3) + m(4)
            For c As Integer = 1 To 5
                jam(c) += m(c)
            Next
            DataGridView1.Rows.Add(Trim(r(0).ToString), m(1), m(2), m(3), m(4), m(5))
        Next
        ' The totals row is added even when no source rows come back, and then it shows all zeros.
        DataGridView1.Rows.Add("جمع", jam(1), jam(2), jam(3), jam(4), jam(5))
        DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
    End Sub
End Class
