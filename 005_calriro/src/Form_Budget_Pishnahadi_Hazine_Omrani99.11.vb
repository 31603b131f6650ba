' Case-insensitive string comparison applies to the whole file. The form checks and saves a
' selected budget item, and fills the cost fields for one operation and unit by querying a
' database view. A grid row (by click or key) or a typed code in t12 starts the lookup. The lookup
' filters on the form's shared code fields and fiscal year. It writes the result back into the
' text boxes and into code_amaliat and code_vahed. Changes to quantity or unit cost recompute the
' total in t18.
Option Compare Text

Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits System.Windows.Forms.Form

#Region "Kol-Moin"

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, moving focus to the field at
    ''' fault. Only after every check passes and the user confirms does it call sabt_asli(True), set
    ''' sabt_form and call set_sabt.
    ''' </summary>
    Private Sub sabt_k()
        ' Saving follows the Enabled state of the save button, so the button's state also controls
        ' this path.
        If SaveToolStripButton.Enabled = False Then Exit Sub
        ' A code_g below 1 means no account has been chosen.
        If code_g < 1 Then Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : t2.Focus() : Exit Sub
        ' A year needs at least four characters and a non-zero numeric prefix: "99" fails on
        ' length, and "abcd" fails because Val returns 0.
        If Len(t4.Text) < 4 Or Val(t4.Text) = 0 Then Pmsgbox.ShowMessage(1, "لطفا سال شروع را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : t4.Focus() : Exit Sub
        If Len(t5.Text) < 4 Or Val(t5.Text) = 0 Then Pmsgbox.ShowMessage(1, "لطفا سال پایان پروژه را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : t5.Focus() : Exit Sub

        ' Priority only has to parse to a non-zero number: "3" passes and "x" fails.
        If Val(t7.Text) = 0 Then Pmsgbox.ShowMessage(1, "لطفا اولویت پروژه را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : t7.Focus() : Exit Sub
        If Val(DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(3).Value.ToString) = 0 Then
        End If

        ' Answering No leaves the form and its data as they were.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        sabt_asli(True)
        sabt_form = True
        set_sabt()

    End Sub

#End Region

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example a'b
    ''' becomes a''b.
    ''' </summary>
    Private Function sql_text(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_k()
    End Sub

    ''' <summary>
    ''' Commas are removed before Val, so "1,200" times "3" gives 3600 in t18. Val stops at the
    ''' first non-numeric character, so a blank field counts as 0.
    ''' </summary>
    Private Sub t16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t16.TextChanged
        t18.Text = Val(Replace(t16.Text, ",", "")) * Val(Replace(t17.Text, ",", ""))
    End Sub

    ''' <summary>
    ''' Same calculation as the t16 handler, so t18 stays current whichever factor changes.
    ''' </summary>
    Private Sub t17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t17.TextChanged
        t18.Text = Val(Replace(t16.Text, ",", "")) * Val(Replace(t17.Text, ",", ""))
    End Sub

    ''' <summary>
    ''' noe_filde is a column prefix that picks which column set the filter and the read-back use.
    ''' Only the prefixes in the select list (pi_, ms_, mt_, p_mt_) give columns that exist in the
    ''' result. Any other prefix makes the query or the column read throw, which the Catch turns
    ''' into zeroed codes.
    ''' </summary>
    Private Sub t12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t12.TextChanged
        Try
            Dim dt As New DataTable

            dt = objDbfunctions.FunQry("SELECT    pi_name_amaliat,pi_name_vahed,ms_name_amaliat,ms_name_vahed,mt_name_amaliat,mt_name_vahed, pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_magdar * pi_hazinevahed AS pi_jammagdar, pi_dalayel, ms_amaliat, ms_vahed, ms_magdar, ms_hazinevahed, ms_magdar * ms_hazinevahed AS ms_jammagdar, ms_dalayel, mt_amaliat, mt_vahed, mt_magdar, mt_hazinevahed,  mt_magdar * mt_hazinevahed AS mt_jammagdar, mt_dalayel , p_mt_amaliat, p_mt_vahed, p_mt_magdar, p_mt_hazinevahed,  p_mt_magdar * p_mt_hazinevahed AS p_mt_jammagdar, p_mt_dalayel  FROM         budje_pishnahadi_hazineomrani_amaliatproge_show where " & noe_filde & "amaliat=" & Val(t12.Text) & " and " & noe_filde & "vahed=" & Val(t14.Text) & " and  salmali=" & Trim(id_salmali) & " and code_a='" & sql_text(code_a) & "'  and code_sh='" & sql_text(code_sh) & "' and code_b='" & sql_text(code_b) & _
                                            "' and code_da='" & sql_text(code_da) & "' and code_dy='" & sql_text(code_dy) & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "' ", ClsFunction.DataType.DataTable)

            ' Only the first matching row is used. Setting t16 and t17 fires their handlers, so
            ' t18 is recalculated rather than read from the row's product column.
            If dt.Rows.Count > 0 Then
                t13.Text = Trim(dt.Rows(0)(noe_filde & "name_amaliat").ToString)
                t15.Text = Trim(dt.Rows(0)(noe_filde & "name_vahed").ToString)
                t16.Text = Trim(dt.Rows(0)(noe_filde & "magdar").ToString)
                t17.Text = Trim(dt.Rows(0)(noe_filde & "hazinevahed").ToString)
                t19.Text = Trim(dt.Rows(0)(noe_filde & "dalayel").ToString)
                ' The codes are recorded only when a row matches, so a non-zero code_amaliat means
                ' the current t12 and t14 pair was found.
                code_amaliat = Val(t12.Text)
                code_vahed = Val(t14.Text)
            Else
                ' On no match, t12 keeps what was typed and t13 keeps its earlier text, while the
                ' unit and cost fields are emptied.
                t14.Clear()
                t15.Clear()
                t16.Clear()
                t17.Clear()
                t18.Clear()
                t19.Clear()
                code_amaliat = 0
                code_vahed = 0
            End If
        Catch ex As Exception

            ' Any failure, including a bad prefix or a database error, leaves both codes at 0 and
            ' leaves the text boxes as they were.
            code_amaliat = 0
            code_vahed = 0
        End Try
    End Sub

    ''' <summary>
    ''' Cell 5 holds the operation code and cell 6 holds the unit code. Val turns empty or
    ''' non-numeric text into 0.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick

        Try
            ' Setting t12 fires t12_TextChanged before t14 is updated, so that first lookup uses
            ' the old unit code and may clear t14. The query below then runs again with both new
            ' values.
            t12.Text = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)
            t14.Text = Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)
            ' The codes are set here because the t12 handler may have just zeroed them.
            code_amaliat = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)
            code_vahed = Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)
            Dim dt As New DataTable

            dt = objDbfunctions.FunQry("SELECT    pi_name_amaliat,pi_name_vahed,ms_name_amaliat,ms_name_vahed,mt_name_amaliat,mt_name_vahed, pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_magdar * pi_hazinevahed AS pi_jammagdar, pi_dalayel, ms_amaliat, ms_vahed, ms_magdar, ms_hazinevahed, ms_magdar * ms_hazinevahed AS ms_jammagdar, ms_dalayel, mt_amaliat, mt_vahed, mt_magdar, mt_hazinevahed,  mt_magdar * mt_hazinevahed AS mt_jammagdar, mt_dalayel , p_mt_amaliat, p_mt_vahed, p_mt_magdar, p_mt_hazinevahed,  p_mt_magdar * p_mt_hazinevahed AS p_mt_jammagdar, p_mt_dalayel  FROM         budje_pishnahadi_hazineomrani_amaliatproge_show where " & noe_filde & "amaliat=" & Val(t12.Text) & " and " & noe_filde & "vahed=" & Val(t14.Text) & " and  salmali=" & Trim(id_salmali) & " and code_a='" & sql_text(code_a) & "'  and code_sh='" & sql_text(code_sh) & "' and code_b='" & sql_text(code_b) & _
                                         "' and code_da='" & sql_text(code_da) & "' and code_dy='" & sql_text(code_dy) & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "' ", ClsFunction.DataType.DataTable)
            ' Unlike the typed path, a miss here does not reset code_amaliat and code_vahed, so
            ' they keep the values taken from the grid.
            If dt.Rows.Count > 0 Then
                t13.Text = Trim(dt.Rows(0)(noe_filde & "name_amaliat").ToString)
                t15.Text = Trim(dt.Rows(0)(noe_filde & "name_vahed").ToString)
                t16.Text = Trim(dt.Rows(0)(noe_filde & "magdar").ToString)
                t17.Text = Trim(dt.Rows(0)(noe_filde & "hazinevahed").ToString)
                t19.Text = Trim(dt.Rows(0)(noe_filde & "dalayel").ToString)

            Else
                t14.Clear()
                t15.Clear()
                t16.Clear()
                t17.Clear()
                t18.Clear()
                t19.Clear()
            End If
        Catch ex As Exception
            code_amaliat = 0
            code_vahed = 0

        End Try

    End Sub

    ''' <summary>
    ''' Runs the same load as a cell click after every key release, so moving between rows with the
    ''' keyboard also refreshes the fields.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        Try
            t12.Text = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)
            t14.Text = Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)
            code_amaliat = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)
            code_vahed = Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)
            Dim dt As New DataTable

            dt = objDbfunctions.FunQry("SELECT    pi_name_amaliat,pi_name_vahed,ms_name_amaliat,ms_name_vahed,mt_name_amaliat,mt_name_vahed, pi_amaliat, pi_vahed, pi_magdar, pi_hazinevahed, pi_magdar * pi_hazinevahed AS pi_jammagdar, pi_dalayel, ms_amaliat, ms_vahed, ms_magdar, ms_hazinevahed, ms_magdar * ms_hazinevahed AS ms_jammagdar, ms_dalayel, mt_amaliat, mt_vahed, mt_magdar, mt_hazinevahed,  mt_magdar * mt_hazinevahed AS mt_jammagdar, mt_dalayel , p_mt_amaliat, p_mt_vahed, p_mt_magdar, p_mt_hazinevahed,  p_mt_magdar * p_mt_hazinevahed AS p_mt_jammagdar, p_mt_dalayel  FROM         budje_pishnahadi_hazineomrani_amaliatproge_show where " & noe_filde & "amaliat=" & Val(t12.Text) & " and " & noe_filde & "vahed=" & Val(t14.Text) & " and  salmali=" & Trim(id_salmali) & " and code_a='" & sql_text(code_a) & "'  and code_sh='" & sql_text(code_sh) & "' and code_b='" & sql_text(code_b) & _
                                         "' and code_da='" & sql_text(code_da) & "' and code_dy='" & sql_text(code_dy) & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t13.Text = Trim(dt.Rows(0)(noe_filde & "name_amaliat").ToString)
                t15.Text = Trim(dt.Rows(0)(noe_filde & "name_vahed").ToString)
                t16.Text = Trim(dt.Rows(0)(noe_filde & "magdar").ToString)
                t17.Text = Trim(dt.Rows(0)(noe_filde & "hazinevahed").ToString)
                t19.Text = Trim(dt.Rows(0)(noe_filde & "dalayel").ToString)

            Else
                t14.Clear()
                t15.Clear()
                t16.Clear()
                t17.Clear()
                t18.Clear()
                t19.Clear()
            End If
        Catch ex As Exception
            ' Same reset as in the click handler, so a failed keyboard load leaves no stale codes.
            code_amaliat = 0
            code_vahed = 0

        End Try
    End Sub


End Class
