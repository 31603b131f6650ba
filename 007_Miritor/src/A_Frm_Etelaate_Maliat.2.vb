' Reads and lists rows of p_gorohe_maliati limited to the five set_data codes, proposes the next
' code_gorohe_maliati, and resets the entry fields. It shares the form fields dt and s1 with its
' other parts: both max_code_gorohe_maliati and dg_show_gorohe_maliati overwrite dt, and s1
' carries an extra filter into the grid query.
Imports DevComponents.DotNetBar
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop

Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_fensaroAll19 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll18 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll24 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll23 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll22 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll21 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll25 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll26 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaroAll27 As fensaro.TextboxX_fensaroAll

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        ' ShowDialog blocks until the dialog closes; a modal form is not disposed on close, so
        ' Dispose frees it here.
        B_Frm_sazeman.ShowDialog()
        B_Frm_sazeman.Dispose()
    End Sub

    Private Function SqlText(ByVal value As String) As String
        ' Doubles single quotes so each value can sit inside the '...' literals of the SQL built
        ' below.
        Return Replace(value, "'", "''")
    End Function

#Region " sodor code gorohe maliati "

    Private Function max_code_gorohe_maliati() As Integer
        Dim b As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_gorohe_maliati) as [max] FROM p_gorohe_maliati   where code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' MAX with no GROUP BY returns one row, NULL when nothing matches; Val("") is 0, so an
            ' empty scope gives 1, and a max of 41 gives 42.
            b = CInt(Val(dt.Rows(0)(0).ToString) + 1)
        Else
            b = 1
        End If
        ' Past six digits the code wraps to 0 instead of growing.
        If b > 999999 Then
            b = 0
        End If
        Return b
    End Function

    Public Sub dg_show_gorohe_maliati()
        Try
            ' If clearing the binding throws, the grid is left unchanged and no query runs.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try


        ' s1 is appended after the scope conditions, so it must be empty or a fragment that
        ' continues the WHERE clause.
        dt = DirectCast((objDbfunctions.FunQry("SELECT code_gorohe_maliati,name_gorohe_maliati from p_gorohe_maliati  where code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  " & s1 & " order by code_gorohe_maliati", ClsFunction.DataType.DataTable)), DataTable)

        ' Keeps the designer columns; the next two lines bind them to the query columns by name.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_gorohe_maliati"
        DataGridView1.Columns(1).DataPropertyName = "name_gorohe_maliati"


        Try
            ' CurrentRow is Nothing on an empty grid; the empty Catch absorbs that.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try


    End Sub

    Private Sub reset_gorohe_maliati()
        TextboxX_fensaroAll1.Text = " "
        TextboxX_fensaroAll1.Clear()
        TextBox1.Clear()
        ' Clearing s1 before rebinding makes the grid show every row in the scope.
        s1 = ""
        dg_show_gorohe_maliati()
        TextboxX_fensaroAll2.Focus()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

    End Sub


#End Region

End Class
