' Drives keyboard entry and lookups on a tax-information form. Enter (13) or Down arrow (40) moves
' focus forward through two date boxes, a table-name box and a tax-group code box, and Up arrow
' (38) moves it back; each step moves on only when its value passes a check. The tax-group code is
' looked up to fill its name box. The lookup, the next-record-code calculation and the grid
' listing all reuse the shared dt table, and all filter by the same five set_data codes.
Imports System.Data.OleDb
Imports fensaro

Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form


    Private Sub TextboxX_chekadAll27_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll27.KeyDown


        ' Focus moves on only when the date check returns True; otherwise it stays in this box for
        ' correction.
        If e.KeyCode = 13 Or e.KeyCode = 40 Then
            If DateFunction.controle_tarikh_system(Trim(TextboxX_chekadAll27.Text), "اجرا") = True Then
                TextBoxX27.Focus()
            Else
                TextboxX_chekadAll27.Focus()
            End If

        End If
    End Sub

    Private Sub TextBoxX27_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX27.KeyDown
        ' 38 is Up arrow, which steps focus back to the previous date box.
        If e.KeyCode = 38 Then
            TextboxX_chekadAll27.Focus()
        End If
        If e.KeyCode = 13 Or e.KeyCode = 40 Then

            If DateFunction.controle_tarikh_system(Trim(TextBoxX27.Text), "اجرا") = True Then
                TextBoxX22.Focus()
            Else
                TextBoxX27.Focus()
            End If

        End If
    End Sub


    Private Sub TextBoxX22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX22.KeyDown
        If e.KeyCode = 38 Then
            TextBoxX27.Focus()
        End If
        If e.KeyCode = 13 Or e.KeyCode = 40 Then

            ' A blank table name blocks moving on. A filled one moves to the tax-group box, and if
            ' that box is empty the group picker opens at once.
            If Trim(TextBoxX22.Text) <> "" Then
                TextBoxX21.Focus()
                If Trim(TextBoxX21.Text) = "" Then
                    F1_Frm_goroh_maliati.frm_name = "Form_Etelaate_maliat"
                    F1_Frm_goroh_maliati.ShowDialog()
                    F1_Frm_goroh_maliati.Dispose()

                End If
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام جدول را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX22.Focus()

            End If

        End If
    End Sub


    Private Sub TextBoxX21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX21.KeyDown
        If e.KeyCode = 38 Then
            TextBoxX22.Focus()
        End If

        If e.KeyCode = 13 Or e.KeyCode = 40 Then
            ' Val gives 0 for empty or non-numeric text, so "" or "abc" shows the error while "12"
            ' moves on. If ButtonX1 is disabled, focus goes to the navigator's save button
            ' instead.
            If Val(TextBoxX21.Text) <> 0 Then

                If ButtonX1.Enabled = True Then
                    ButtonX1.Focus()
                Else
                    Me.ActiveControl = BindingNavigator1
                    SaveToolStripButton.Select()

                End If

            Else
                Pmsgbox.ShowMessage(1, "لطفا گروه مالیاتی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End If


        ' And binds tighter than Or, so this runs on F1 (112) with any text, or on Enter with an
        ' empty box. In the Enter case the error message above has already been shown.
        If e.KeyCode = 112 Or Trim(TextBoxX21.Text) = "" And e.KeyCode = 13 Then
            F1_Frm_goroh_maliati.frm_name = "Form_Etelaate_maliat"

            F1_Frm_goroh_maliati.ShowDialog()
            F1_Frm_goroh_maliati.Dispose()


        End If

    End Sub

    Private Sub TextBoxX21_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX21.TextChanged

        ' Runs on every edit. A zero or non-numeric code clears the name box without querying.
        If Val(TextBoxX21.Text) <> 0 Then

            dt = objDbfunctions.FunQry("SELECT name_gorohe_maliati from p_gorohe_maliati where code_gorohe_maliati = '" & Val(TextBoxX21.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            ' Only the first column of the first matching row is used; no match clears the name.
            If dt.Rows.Count > 0 Then

                TextBoxX26.Text = Trim(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX26.Clear()
            End If


        Else
            TextBoxX26.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Returns one more than the highest existing code in the current scope, e.g. max 57 gives 58.
    ''' A NULL max gives Val("") = 0, so the result is 1. A result above 9999 is returned as 0.
    ''' </summary>
    Private Function max_code_etelaat() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_etelaat) as [max] FROM p_etelaate_maliat       where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then

            max_code_etelaat = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code_etelaat = 1
        End If

        If max_code_etelaat > 9999 Then max_code_etelaat = 0
    End Function

    Public Sub dg_show_etelaat()

        Try

            ' If clearing the binding throws, the grid is left as it is and no reload happens.
            DataGridView3.DataSource = Nothing

        Catch ex As Exception

            Exit Sub
        End Try


        dt = objDbfunctions.FunQry("SELECT  code_etelaat,shomare_parvande,shomare_shobe,name_moadi,TIN_codemeli,code_vahede_maliati,famili_1,geyre_faal from p_etelaate_maliat_show       where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by code_etelaat", ClsFunction.DataType.DataTable)

        ' Designer columns are kept and bound by position, so columns 0 to 7 must stay in the same
        ' order as the selected fields.
        DataGridView3.AutoGenerateColumns = False
        DataGridView3.DataSource = dt


        DataGridView3.Columns(0).DataPropertyName = "code_etelaat"
        DataGridView3.Columns(1).DataPropertyName = "shomare_parvande"
        DataGridView3.Columns(2).DataPropertyName = "shomare_shobe"
        DataGridView3.Columns(3).DataPropertyName = "name_moadi"
        DataGridView3.Columns(4).DataPropertyName = "TIN_codemeli"
        DataGridView3.Columns(5).DataPropertyName = "code_vahede_maliati"
        DataGridView3.Columns(6).DataPropertyName = "famili_1"
        DataGridView3.Columns(7).DataPropertyName = "geyre_faal"

        ' On an empty grid CurrentRow is Nothing; the exception is swallowed so the load still
        ' ends normally.
        Try
            DataGridView3.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub reset_etelaat()
        ' The box gets a space and is then cleared, so its text changes twice and ends empty even
        ' if it was already blank.
        TextboxX_chekadAll7.Text = " " : TextboxX_chekadAll7.Clear()

        ' Reloads the grid, puts focus on the first entry box and clears any row selection the
        ' reload restored.
        dg_show_etelaat()
        TextboxX_chekadAll8.Focus()
        Try
            DataGridView3.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

    End Sub
End Class
