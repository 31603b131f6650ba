' Handles closing and keyboard shortcuts for this budget form. On close it commits any pending
' grid edit. If flag is False, it deletes this form's FrmFlag row and then calls sabt_asli with
' sabt_form. Function keys map to the save, edit, delete and refresh routines, and F2 resets the
' display and shared state.
Imports calriro.modPublic
Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits System.Windows.Forms.Form

    Private Sub Form_Budget_Pishnahadi_Hazine_Omrani_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any error from committing the current cell is swallowed, so it never stops the form from
        ' closing.
        Try
            Me.DataGridView1.EndEdit()
        Catch ex As Exception
        End Try


        If flag = False Then
            ' Val turns non-numeric t2 text into 0 inside the match condition.
            objDbfunctions.FunQry_sys(" delete  from FrmFlag where FrmName='" & Me.Name.Trim & noe_filde & "'   and CodeKarbar =" & set_data.code & "  and code =" & Val(t2.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & _
             "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If sabt_form Then

                sabt_asli(True)

            Else

                sabt_asli(False)
            End If

        End If
    End Sub

    Private Sub Form_Budget_Pishnahadi_Hazine_Omrani_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt_k()

        End If
        If e.KeyCode = Keys.F8 Then
            edit_k()
        End If

        If e.KeyCode = Keys.F5 Then
            delete()
        End If
        If e.KeyCode = Keys.F7 Then
            refresh_k()

        End If
        ' Clearing flag afterwards makes the next close run the FrmFlag delete branch.
        If e.KeyCode = Keys.F2 Then
            LabelX28.Text = ArgaBe
            Dim style As New System.Windows.Forms.DataGridViewCellStyle()
            style.BackColor = Color.WhiteSmoke
            Me.DataGridView1.AlternatingRowsDefaultCellStyle = style
            Me.DataGridView2.AlternatingRowsDefaultCellStyle = style
            form_show()
            code_amaliat = 0
            code_vahed = 0
            flag = False

        End If

    End Sub
End Class
