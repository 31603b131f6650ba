' Defines a form that saves proposed budget lines for one sub-group into the
' budje_pishnahadi_hazinejariE table. Option Compare Text makes string comparisons in this file
' case-insensitive. The designer declares the controls and grid columns, and InitializeComponent
' creates them. sabt2 builds each saved line from three sources: the session codes in set_data,
' the account codes in the current row of Form_Budget_Pishnahadi_Hazine_Jari99's grid, and the
' sub-group codes and amounts in one row of this form's DataGridView1. The other form must have a
' row selected before a save can happen.
Option Compare Text

Imports Janus.Windows.GridEX
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Budget_Pishnahadi_Hazine_JariE99_1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that handlers can bind to it through Handles clauses;
    ''' each stays Nothing until InitializeComponent runs.
    ''' </summary>
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents t3 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t2 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents t1 As calriro.fensaroTexbox.TextboxX_fensaro
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ch1 As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn

    Dim s As String = ""
    Dim sal As Integer = 0
    Dim sal_gagl As Boolean
    Dim sal_magabl As Boolean
    Dim code_sal_gabl As Integer = 0, code_sal_magabl As Integer = 0
    Dim sabt_form As Boolean
    Dim flag As Boolean
    Dim i As Integer = 0
    Dim s1, s2 As String
    Dim jostajo As Boolean

    ''' <summary>
    ''' InitializeComponent must run first, because every control field is Nothing until it does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is still disposed if disposing the component
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ''' <summary>
    ''' Writes grid row i to budje_pishnahadi_hazinejariE: the sub-group of columns 11 to 15
    ''' (code_groh, code_m, code_m1..code_m3) under the account selected in
    ''' Form_Budget_Pishnahadi_Hazine_Jari99 (its current row's codes, as dg_show reads them), with
    ''' the counts and amounts of columns 5 to 10. The line is inserted when the year has none.
    ''' </summary>
    Private Sub sabt2(ByVal i As Integer)
        ' An out-of-range index returns before any row or database access, so callers can pass any
        ' value.
        If i < 0 Or i >= DataGridView1.Rows.Count Then Exit Sub
        ' The account codes come from whatever row is current in the other form's grid, so
        ' changing that selection changes where the line is saved.
        Dim hesab As DataGridViewRow = Form_Budget_Pishnahadi_Hazine_Jari99.DataGridView1.CurrentRow
        If hesab Is Nothing Then Exit Sub
        Dim r As DataGridViewRow = DataGridView1.Rows(i)
        ' Val turns an empty cell into 0, so blank or unassigned rows are skipped rather than
        ' saved with a zero code_gv.
        If Val(r.Cells(11).Value & "") < 1 Then Exit Sub
        ' The one key clause serves both the exists test and the update, so both match the same
        ' rows; it covers the session codes, the year, and the account and sub-group codes.
        Dim kelid As String = " code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 " &
            " and code_gv=@code_gv and code_zv=@code_zv and code_m1=@code_m1 and code_m2=@code_m2 and code_m3=@code_m3 "
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' One batch performs the upsert. The update rewrites only the date and the six count and
        ' amount columns and leaves the key columns as they are.
        cmd.CommandText = "if exists (select code_g from budje_pishnahadi_hazinejariE where " & kelid & ") " &
            " update budje_pishnahadi_hazinejariE set DateSabt=@DateSabt, tadad_g_salmagabl=@m5, mab_g_salmagabl=@m6, tadad_mosavab_salgab=@m7, mab_mosavab_salgabl=@m8, tadad_pishnadi=@m9, mab_pishnadi=@m10 where " & kelid &
            " else insert into budje_pishnahadi_hazinejariE(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy,DateSabt,tadad_g_salmagabl,mab_g_salmagabl,tadad_mosavab_salgab,mab_mosavab_salgabl,tadad_pishnadi,mab_pishnadi,code_gv,code_zv,code_m1,code_m2,code_m3) " &
            " values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt,@m5,@m6,@m7,@m8,@m9,@m10,@code_gv,@code_zv,@code_m1,@code_m2,@code_m3)"
        ' If(..., "") puts an empty string in place of Nothing, so each parameter always carries a
        ' value.
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        ' Because the year is part of the key, each fiscal year keeps its own line for the same
        ' codes.
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        ' Account cells 8 to 12 map to code_g through code_t2. Val reads leading digits, so "12"
        ' gives 12 and an empty cell gives 0.
        cmd.Parameters.AddWithValue("@code_g", Val(hesab.Cells(8).Value & ""))
        cmd.Parameters.AddWithValue("@code_k", Val(hesab.Cells(9).Value & ""))
        cmd.Parameters.AddWithValue("@code_m", Val(hesab.Cells(10).Value & ""))
        cmd.Parameters.AddWithValue("@code_t", Val(hesab.Cells(11).Value & ""))
        cmd.Parameters.AddWithValue("@code_t2", Val(hesab.Cells(12).Value & ""))
        ' Row cells 11 to 15 map in order to code_gv, code_zv, code_m1, code_m2 and code_m3.
        cmd.Parameters.AddWithValue("@code_gv", Val(r.Cells(11).Value & ""))
        cmd.Parameters.AddWithValue("@code_zv", Val(r.Cells(12).Value & ""))
        cmd.Parameters.AddWithValue("@code_m1", Val(r.Cells(13).Value & ""))
        cmd.Parameters.AddWithValue("@code_m2", Val(r.Cells(14).Value & ""))
        cmd.Parameters.AddWithValue("@code_m3", Val(r.Cells(15).Value & ""))
        cmd.Parameters.AddWithValue("@DateSabt", If(set_data.date_roze, ""))
        ' Each parameter name is built from the column index: c=5 gives @m5 (tadad_g_salmagabl),
        ' and c=10 gives @m10 (mab_pishnadi). Commas are stripped before Val, so "1,250,000"
        ' becomes 1250000 instead of stopping at 1.
        For c As Integer = 5 To 10
            cmd.Parameters.AddWithValue("@m" & c, Val(Replace(r.Cells(c).Value & "", ",", "")))
        Next
        ' Any exception from the query is caught and ignored here, so sabt2 returns normally
        ' whether or not the row was written.
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub
End Class
