' Selects one p_sal_mali row and copies its values into shared state, either by the code typed in
' TextBoxX1 or, if that box is blank, by the current DataGridView1 row. After a successful pick it
' runs SabtPhishfarzPayDehNew once per registered dehyari row, hides the form, and may open
' Frm_Main_payroll modally. The toolbar button and a grid double-click both go through entakhab.
Imports System.Data.SqlClient

Partial Public Class A_Frm_sal_mali
    Inherits System.Windows.Forms.Form

    Private Sub entakhab()
        If Trim(TextBoxX1.Text) <> "" Then

            ' The lookup needs the typed code plus all five current code_* values and sabt='1'.
            ' Val keeps only the leading number, so "12abc" searches code '12'. The second column
            ' is the first four characters of shoro.
            dt = objDbfunctions.FunQry("SELECT name,substring(shoro,1,4) from p_sal_mali where code='" & Val(TextBoxX1.Text) & "' and code_a='" & Replace(code_a, "'", "''") & "' " & _
                " and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' " & _
                "  and sabt ='1' ", DataType.DataTable)
            If dt.Rows.Count < 1 Then
                ' The message depends on whether EditToolStripButton is enabled, but both cases
                ' stop before any state is changed.
                If EditToolStripButton.Enabled = True Then
                    ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Else : ShowMessage(1, "کد فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
                Exit Sub
            End If
        Else : Try : If Not DataGridView1.CurrentCell.Selected Then
                    ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If

        ' The empty-text test is repeated so that dt is only read on the typed-code path, where
        ' the lookup found at least one row.
        If Trim(TextBoxX1.Text) <> "" Then
            ' An exception shows the error and stops the selection before the default payments
            ' below.
            Try
                Frm_Main_payroll.ToolStripTextBox5.Text = "سال مالی :" & RTrim(dt.Rows(0).Item(0).ToString)

                id_salmali = Val(TextBoxX1.Text)
                set_data.setcodingavamelSharhdari()
                DateSalentekhabi = Val(dt.Rows(0).Item(1).ToString)
            Catch ex As Exception
                ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        Else
            Try
                Frm_Main_payroll.ToolStripTextBox5.Text = "سال مالی :" & RTrim(DataGridView1.CurrentRow.Cells(1).Value)
                id_salmali = Val(DataGridView1.CurrentRow.Cells(0).Value)
                set_data.setcodingavamelSharhdari()
                ' Grid column 2 is trimmed, its first four characters are taken, and Val turns
                ' them into a number. Text that does not start with digits gives 0.
                DateSalentekhabi = Val(Mid(RTrim(DataGridView1.CurrentRow.Cells(2).Value), 1, 4))
            Catch ex As Exception
                ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If

        Dim dt2 As New DataTable
        ' This covers every dehyari row with sabt='1', not just the one matching the current
        ' code_* values.
        dt2 = objDbfunctions.FunQry(" select code_a, code_sh, code_b, code_da, code_dy from dehyari where sabt='1'  " _
                               , DataType.DataTable)
        If dt2.Rows.Count > 0 Then
            Dim i As Integer = 0
            For i = 0 To dt2.Rows.Count - 1

                ' A failure for one row is shown, and the loop goes on with the next row.
                Try
                    set_data.SabtPhishfarzPayDehNew(dt2.Rows(i).Item(0).ToString.Trim, dt2.Rows(i).Item(1).ToString.Trim, dt2.Rows(i).Item(2).ToString.Trim, _
                                                dt2.Rows(i).Item(3).ToString.Trim, dt2.Rows(i).Item(4).ToString.Trim)
                Catch ex As Exception
                    ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            Next
        End If

        Try
            ' Any error while hiding the form is ignored, so the check below still runs.
            Me.Visible = False

        Catch ex As Exception

        End Try
        ' The main form opens modally only when it is not already visible and NoeMali equals 3.
        If Not Frm_Main_payroll.Visible And set_narmafzar.NoeMali = 3 Then
            Frm_Main_payroll.ShowDialog()
        End If


    End Sub


    Private Sub SelectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectToolStripButton.Click
        entakhab()

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakhab()

    End Sub



End Class
