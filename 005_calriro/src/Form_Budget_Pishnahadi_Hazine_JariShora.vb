' Holds the proposed current-expense budget form, whose sabt2 routine saves one grid row of counts
' and amounts to the budje_pishnahadi_hazinejari table. The row is keyed by the organization codes
' and fiscal year kept in set_data and by the five codes in grid columns 8 to 12. A single SQL
' batch updates the matching line, or inserts it when none exists, so saving the same row again
' overwrites it rather than adding a copy. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Budget_Pishnahadi_Hazine_JariShora
    Inherits System.Windows.Forms.Form

    Private s As String = ""


    Dim sal As Integer = 0
    
    Dim sal_gagl As Boolean
    Dim sal_magabl As Boolean
    Dim code_sal_gabl As Integer = 0, code_sal_magabl As Integer = 0
    Dim sabt_form As Boolean
    Dim flag As Boolean
    Dim i As Integer = 0

    Dim s1 As String
    Dim s2 As String
    Dim jostajo As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents برآوردهزینههایعمرانیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ثبتبودجهپیشنهادیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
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
    Friend WithEvents DataGridViewTextBoxColumn58 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Writes grid row i (counts and amounts of columns 2 to 7, codes of columns 8 to 12) to its
    ''' budje_pishnahadi_hazinejari line of this year, inserting the line when there is none. The
    ''' total row (code_g 0) is skipped.
    ''' </summary>
    Private Sub sabt2(ByVal i As Integer)
        ' Any index outside the grid, such as -1, returns without touching the database.
        If i < 0 Or i >= DataGridView1.Rows.Count Then Exit Sub
        Dim r As DataGridViewRow = DataGridView1.Rows(i)
        ' Val gives 0 for an empty or non-numeric cell, so such rows are skipped as well; a cell
        ' such as "12abc" reads as 12 and is saved.
        If Val(r.Cells(8).Value & "") < 1 Then Exit Sub
        ' These eleven columns together identify one budget line. The same text is used in both
        ' the exists test and the update's where clause, so the two always match the same line.
        Dim kelid As String = " code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 "
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' Test, update and insert run in one batch and one round trip. The insert writes the same
        ' key values that the where clause tested for.
        cmd.CommandText = "if exists (select code_g from budje_pishnahadi_hazinejari where " & kelid & ") " &
            " update budje_pishnahadi_hazinejari set DateSabt=@DateSabt, tadad_g_salmagabl=@m2, mab_g_salmagabl=@m3, tadad_mosavab_salgab=@m4, mab_mosavab_salgabl=@m5, tadad_pishnadi=@m6, mab_pishnadi=@m7 where " & kelid &
            " else insert into budje_pishnahadi_hazinejari(salmali,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy,DateSabt,tadad_g_salmagabl,mab_g_salmagabl,tadad_mosavab_salgab,mab_mosavab_salgabl,tadad_pishnadi,mab_pishnadi) " &
            " values(@salmali,@code_g,@code_k,@code_m,@code_t,@code_t2,@code_a,@code_sh,@code_b,@code_da,@code_dy,@DateSabt,@m2,@m3,@m4,@m5,@m6,@m7)"
        ' If(x, "") sends an empty string when a set_data code is Nothing, so every key parameter
        ' has a value.
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        ' Val returns a Double, so the fiscal year and the code parameters are sent as numbers,
        ' not text.
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_g", Val(r.Cells(8).Value & ""))
        cmd.Parameters.AddWithValue("@code_k", Val(r.Cells(9).Value & ""))
        cmd.Parameters.AddWithValue("@code_m", Val(r.Cells(10).Value & ""))
        cmd.Parameters.AddWithValue("@code_t", Val(r.Cells(11).Value & ""))
        cmd.Parameters.AddWithValue("@code_t2", Val(r.Cells(12).Value & ""))
        cmd.Parameters.AddWithValue("@DateSabt", If(set_data.date_roze, ""))
        ' This builds @m2 to @m7 from cells 2 to 7. Commas are removed first because Val stops at
        ' the first comma: "1,250,000" would read as 1, but after Replace it reads as 1250000.
        For c As Integer = 2 To 7
            cmd.Parameters.AddWithValue("@m" & c, Val(Replace(r.Cells(c).Value & "", ",", "")))
        Next
        ' Any exception from the command is caught and dropped, so a failed write shows no message
        ' and the row stays unsaved.
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
        End Try
    End Sub
End Class
