' Maintains a three-level code table (p_keshvar, then p_ostan under it, then p_shahr under both)
' in three grids. The selected codes in TextboxX_fensaroAll10 and TextboxX_fensaroAll11 scope the
' ostan and shahr queries and the next-code lookups. The shared dt field and the search_keshvar,
' search_ostan and search_shahr filter fragments are class state that these methods read and
' overwrite. Each reset method clears its level's inputs and filter, reloads its grid and moves
' focus.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class A_Frm_Shahr
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_fensaroAll4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll7 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll8 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll9 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll10 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll12 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll11 As fensaro.TextboxX_fensaroAll
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TextboxX_fensaroAll13 As fensaro.TextboxX_fensaroAll
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Next free p_keshvar code. MAX over an empty table still returns one row holding NULL, which
    ''' Val reads as 0, so the result is 1. A stored maximum of 41 gives 42.
    ''' </summary>
    Private Function max_code_keshvar() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_keshvar) as [max] FROM p_keshvar ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            max_code_keshvar = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_code_keshvar = 1
        End If

        ' Codes are capped at six digits: a maximum of 999999 gives 1000000, which is returned as
        ' 0.
        If max_code_keshvar > 999999 Then
            max_code_keshvar = 0
        End If

    End Function
    ''' <summary>
    ''' Same as max_code_keshvar, but only counts p_ostan rows under the code in
    ''' TextboxX_fensaroAll10. Val turns blank or non-numeric text into 0, so the lookup then runs
    ''' against code 0.
    ''' </summary>
    Private Function max_code_ostan() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_ostan) as [max] FROM p_ostan where code_keshvar = '" & Val(TextboxX_fensaroAll10.Text) & "' ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            max_code_ostan = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_code_ostan = 1
        End If

        If max_code_ostan > 999999 Then
            max_code_ostan = 0
        End If

    End Function
    ''' <summary>
    ''' Next p_shahr code within the pair formed by TextboxX_fensaroAll10 and TextboxX_fensaroAll11,
    ''' with the same empty-table and 999999 rules as the other two.
    ''' </summary>
    Private Function max_code_shahr() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_shahr) as [max] FROM p_shahr where code_keshvar = '" & Val(TextboxX_fensaroAll10.Text) & "' and code_ostan = '" & Val(TextboxX_fensaroAll11.Text) & "' ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            max_code_shahr = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_code_shahr = 1
        End If

        If max_code_shahr > 999999 Then
            max_code_shahr = 0
        End If

    End Function
    Private Sub dg_show_keshvar()

        ' If the grid cannot be unbound, the method leaves without querying, so the grid keeps its
        ' old rows.
        Try : DataGridView2.DataSource = Nothing : Catch ex As Exception : Return : End Try
        ' search_keshvar is pasted between the table name and ORDER BY, so it must be empty or a
        ' complete WHERE clause.
        dt = objDbfunctions.FunQry("SELECT code_keshvar,name_keshvar,pish_shomare_keshvar from p_keshvar " & search_keshvar & " order by code_keshvar ", ClsFunction.DataType.DataTable)

        ' Columns come from the designer and are bound by index below, so the grid must already
        ' have at least three columns in this order.
        DataGridView2.AutoGenerateColumns = False

        DataGridView2.DataSource = dt

        DataGridView2.Columns(0).DataPropertyName = "code_keshvar"
        DataGridView2.Columns(1).DataPropertyName = "name_keshvar"
        DataGridView2.Columns(2).DataPropertyName = "pish_shomare_keshvar"

        ' CurrentRow is Nothing when the result is empty; the Try swallows that case.
        Try : DataGridView2.CurrentRow.Selected = False : Catch ex As Exception : End Try

    End Sub
    Private Sub dg_show_ostan()

        Try : DataGridView3.DataSource = Nothing : Catch ex As Exception : Return : End Try
        ' search_ostan sits between two AND-joined conditions, so it must be empty or start with
        ' its own AND. DISTINCT covers all three columns, not just code_ostan. Rows come from
        ' p_shahr_show and need a non-null code_ostan.
        dt = objDbfunctions.FunQry("SELECT distinct(code_ostan),name_ostan,name_keshvar from p_shahr_show where code_keshvar = '" & Val(TextboxX_fensaroAll10.Text) & "' " + search_ostan + " and " & _
                                   " code_ostan is not null order by code_ostan ", ClsFunction.DataType.DataTable)

        DataGridView3.AutoGenerateColumns = False

        DataGridView3.DataSource = dt

        DataGridView3.Columns(0).DataPropertyName = "code_ostan"
        DataGridView3.Columns(1).DataPropertyName = "name_ostan"
        DataGridView3.Columns(2).DataPropertyName = "name_keshvar"
        Try : DataGridView3.CurrentRow.Selected = False : Catch ex As Exception : End Try

    End Sub
    Private Sub dg_show_shahr()

        Try : DataGridView1.DataSource = Nothing : Catch ex As Exception : Return : End Try
        ' Scoped by both parent codes. search_shahr follows the same rule as search_ostan.
        dt = objDbfunctions.FunQry("SELECT code_shahr,name_shahr,pish_shomare_shahr,name_ostan,Masafat from p_shahr_show where code_keshvar = '" & Val(TextboxX_fensaroAll10.Text) & "' and code_ostan = '" & Val(TextboxX_fensaroAll11.Text) & "' " + search_shahr + " and " & _
                                   "code_shahr is not null order by code_shahr ", ClsFunction.DataType.DataTable)

        DataGridView1.AutoGenerateColumns = False

        DataGridView1.DataSource = dt

        ' The five columns are mapped by index, so the designer's column order must match these
        ' fields.
        DataGridView1.Columns(0).DataPropertyName = "code_shahr"
        DataGridView1.Columns(1).DataPropertyName = "name_shahr"
        DataGridView1.Columns(2).DataPropertyName = "pish_shomare_shahr"
        DataGridView1.Columns(3).DataPropertyName = "name_ostan"
        DataGridView1.Columns(4).DataPropertyName = "Masafat"
        Try : DataGridView1.CurrentRow.Selected = False : Catch ex As Exception : End Try

    End Sub
    Private Sub reset_keshvar()
        ' When TextboxX_fensaroAll4 or TextboxX_fensaroAll6 is disabled, the reset is refused. An
        ' error naming that box's code is shown, and the tab for that level is brought forward.
        If TextboxX_fensaroAll4.Enabled = False Then
            Pmsgbox.ShowMessage(1, "کد " & TextboxX_fensaroAll4.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TabControl1.SelectedTab = TabItem2
            Exit Sub
        End If

        If TextboxX_fensaroAll6.Enabled = False Then
            Pmsgbox.ShowMessage(1, "کد " & TextboxX_fensaroAll6.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TabControl1.SelectedTab = TabItem3
            Exit Sub
        End If

        ' Setting a space before Clear makes the text change even if the box was already empty, so
        ' change handlers still run.
        TextboxX_fensaroAll1.Text = " " : TextboxX_fensaroAll1.Clear()
        ' Clearing both parent codes empties the scope that the ostan and shahr queries and code
        ' lookups read.
        TextboxX_fensaroAll10.Clear()
        TextboxX_fensaroAll11.Clear()
        TextBoxX4.Clear()
        TextboxX_fensaroAll9.Clear()
        search_keshvar = ""
        dg_show_keshvar()
        TextboxX_fensaroAll2.Focus()
        Try : DataGridView2.CurrentRow.Selected = False : Catch ex As Exception : End Try
    End Sub
    Private Sub reset_ostan()
        TextboxX_fensaroAll4.Text = " " : TextboxX_fensaroAll4.Clear()
        TextboxX_fensaroAll11.Clear()
        TextBoxX9.Clear()
        search_ostan = ""
        dg_show_ostan()

        ' Focus goes to TextboxX_fensaroAll5 only when a non-blank code is present in
        ' TextboxX_fensaroAll10. Otherwise it goes to that box so a code can be entered first.
        If TextboxX_fensaroAll10.Text <> "" And Trim(TextboxX_fensaroAll10.Text) <> "" Then
            TextboxX_fensaroAll5.Focus()
        Else
            TextboxX_fensaroAll10.Focus()
        End If
        Try : DataGridView3.CurrentRow.Selected = False : Catch ex As Exception : End Try

    End Sub
    Private Sub reset_shahr()
        TextboxX_fensaroAll6.Text = " " : TextboxX_fensaroAll6.Clear()
        TextboxX_fensaroAll12.Clear()
        TextBoxX13.Clear()
        search_shahr = ""
        dg_show_shahr()

        ' Unlike reset_ostan, there is no Trim here, so a code box that holds only spaces still
        ' counts as filled.
        If TextboxX_fensaroAll11.Text <> "" Then
            TextboxX_fensaroAll7.Focus()
        Else
            TextboxX_fensaroAll11.Focus()
        End If
        Try : DataGridView1.CurrentRow.Selected = False : Catch ex As Exception : End Try

    End Sub

End Class
