' Edits one budget stage for the unit and fiscal year held in set_data: sabt stores the stage date
' in budje_date and then saves the current grid row through sabt2, delete zeroes one credit column
' of the current account row, and edite reopens a locked form. sabt and delete run only while
' SaveToolStripButton is enabled and sabt_form is False, and edite is what sets that state. After
' each write, dg_show reloads the grid and set_jammablag refreshes the totals. Option Compare Text
' makes string comparisons in this file ignore case.
Option Compare Text

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports DevComponents.DotNetBar
Imports calriro.fensaroMD

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form_Budget_Omrani
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if disposing the component container
        ' throws.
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

    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents تنظیماتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Assigning Nothing to an Integer gives 0.
    ''' </summary>
    Dim sal As Integer = Nothing
    ''' <summary>
    ''' When True, sabt and delete refuse to run; edite sets it back to False.
    ''' </summary>
    Dim sabt_form As Boolean
    Dim flag As Boolean
    Public noe_form As String
    ''' <summary>
    ''' Names the budje_date column that sabt writes the date into; Nothing falls back to
    ''' date_pishnahadi.
    ''' </summary>
    Public date_form As String
    ''' <summary>
    ''' Prefix of the credit column that delete clears; Nothing falls back to pi_, giving
    ''' pi_etabar_pishnahadi.
    ''' </summary>
    Public noe_filde As String
    ''' <summary>
    ''' A non-empty table means the stage is registered, and edite refuses to reopen it.
    ''' </summary>
    Dim dtsabt As New DataTable
    Dim i As Integer = 0
    Dim s1, s2 As String
    Dim jostajo As Boolean

    ''' <summary>
    ''' F4: stores the stage date from TextBoxX20 in budje_date's date_form column (the row is made
    ''' when missing), saves the current row through sabt2 and reloads grid and totals. Refused
    ''' while saving is off (stage registered or another user holds the form).
    ''' </summary>
    Private Sub sabt()
        ' Or evaluates both tests, and either one alone stops the save.
        If SaveToolStripButton.Enabled = False Or sabt_form = True Then Exit Sub
        ' Only the converted Gregorian value is checked; the Shamsi text itself, trimmed, is what
        ' gets stored as @tarikh.
        If IsDate(shamsi_to_miliadi.tabdil(TextBoxX20.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' EndEdit commits a half-typed cell so sabt2 sees it; a failed commit is ignored and the
        ' save goes on.
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        ' A column name cannot be an SQL parameter, so it is spliced into the text, while the date
        ' itself is passed as a parameter.
        Dim sotoon As String = If(date_form, "date_pishnahadi")
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' On the first save for a unit and year, the insert creates a row with only the key
        ' columns and the update then fills the date column; on later saves the insert is skipped
        ' and only the update runs.
        cmd.CommandText = "if not exists (select salmali from budje_date where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali) " &
            " insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy) values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy); " &
            " update budje_date set " & sotoon & "=@tarikh where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali"
        cmd.Parameters.AddWithValue("@tarikh", Trim(TextBoxX20.Text))
        ' Nothing is replaced by an empty string, so every key parameter carries a value.
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        ' Val turns an empty or non-numeric year id into 0.
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.ExecuteNonQuery()
        ' The date is stored even when no grid row is selected; only the row save is skipped.
        If DataGridView1.CurrentRow IsNot Nothing AndAlso DataGridView1.CurrentCell IsNot Nothing Then sabt2()
        ' The grid is reloaded and then the totals are refreshed, in the same order as in delete.
        dg_show()
        set_jammablag()
    End Sub

    ''' <summary>
    ''' F7: after confirmation, removes this stage's credit (noe_filde + etabar_pishnahadi) of the
    ''' current row's account from budje_pishnahadi_hazineomrani_manabetamin.
    ''' </summary>
    Private Sub delete()
        If SaveToolStripButton.Enabled = False Or sabt_form = True Then Exit Sub
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        ' Cell 4 holds code_g; an empty cell gives Val("") = 0, which is below 1, so a row without
        ' an account code is left alone.
        If Val(DataGridView1.CurrentRow.Cells(4).Value & "") < 1 Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' The account row is kept, and only this stage's credit is set to 0.
        cmd.CommandText = "update budje_pishnahadi_hazineomrani_manabetamin set " & If(noe_filde, "pi_") & "etabar_pishnahadi=0 " &
            " where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali " &
            " and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2"
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        ' Cells 4 to 8 supply the five account codes; Val reads leading digits, so "12a" becomes
        ' 12.
        cmd.Parameters.AddWithValue("@code_g", Val(DataGridView1.CurrentRow.Cells(4).Value & ""))
        cmd.Parameters.AddWithValue("@code_k", Val(DataGridView1.CurrentRow.Cells(5).Value & ""))
        cmd.Parameters.AddWithValue("@code_m", Val(DataGridView1.CurrentRow.Cells(6).Value & ""))
        cmd.Parameters.AddWithValue("@code_t", Val(DataGridView1.CurrentRow.Cells(7).Value & ""))
        cmd.Parameters.AddWithValue("@code_t2", Val(DataGridView1.CurrentRow.Cells(8).Value & ""))
        cmd.ExecuteNonQuery()
        dg_show()
        set_jammablag()
    End Sub

    ''' <summary>
    ''' F8: opens the form for editing again, unless the stage is registered in budje_date (dtsabt,
    ''' read at Load) or another user holds the form (FrmFlagShow).
    ''' </summary>
    Private Sub edite()
        ' This check comes first, so a registered stage is refused without querying the lock
        ' table.
        If dtsabt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "بودجه ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' This uses the setconsys connection. A row for this form and unit with code '0' under a
        ' different user code means another user has the form open; the current user's own row is
        ' excluded by CodeKarbar<>.
        Dim cmd As New SqlClient.SqlCommand("select NameKarbar from FrmFlagShow where FrmName=@FrmName and CodeKarbar<>@CodeKarbar and code='0' and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setconsys())
        cmd.Parameters.AddWithValue("@FrmName", Me.Name.Trim)
        cmd.Parameters.AddWithValue("@CodeKarbar", Val(set_data.code))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        ' ExecuteScalar gives Nothing when no row matches and DBNull when NameKarbar is null, and
        ' both count as free.
        Dim karbar As Object = cmd.ExecuteScalar()
        If karbar IsNot Nothing AndAlso Not IsDBNull(karbar) Then
            Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر " & Trim(karbar.ToString) & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Clearing sabt_form and enabling save lets sabt and delete run again, and enabling
        ' TextBoxX20 allows the stage date to be edited.
        sabt_form = False
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        TextBoxX20.Enabled = True
    End Sub
End Class
