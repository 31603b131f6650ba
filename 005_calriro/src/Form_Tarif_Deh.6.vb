' Option Compare Text makes every string comparison in this file case-insensitive, including the
' checks of set_data.code and Form_TaviezDeh.code_dy. The form's handlers blank its filter inputs
' before calling db_show, open the current grid row through entakhab, and tick or untick the whole
' check column (index 11). The restore action first queries FrmFlagShow and stops if any other
' user matches the current scope. Otherwise it joins the codes of the checked rows into
' Form_TaviezDeh.code_dy and then opens Frm_Restore. Printing first makes sure the shared
' connection is open.
Option Compare Text

Imports Microsoft.Office.Interop
Imports Microsoft.Office

Partial Public Class Form_Tarif_Deh
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and reset to empty each time the form's visibility changes, so a value set while the
    ''' form was hidden does not survive it being shown.
    ''' </summary>
    Public s7 As String

    ''' <summary>
    ''' Blanks every filter box, the three text fields, all seven checkboxes and the picture. It
    ''' calls db_show last, so db_show always runs with every input already empty.
    ''' </summary>
    Sub clerfilter()
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox4.Clear()
        TextBox5.Clear()
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()
        TextBox9.Clear()
        TextBox10.Clear()

        TextBox11.Clear()
        TextBox12.Clear()
        TextBox13.Clear()
        TextBox14.Clear()
        TextBox15.Clear()
        TextBox16.Clear()
        TextBox15.Clear()
        Jamiyat.Text = ""
        Kanevar.Text = ""
        Email.Text = ""
        Bostan.Checked = False
        AtashNeshani.Checked = False
        GameZobale.Checked = False
        HamleZpbale.Checked = False
        GolzarShohada.Checked = False
        Aramestan.Checked = False
        Gasalkhane.Checked = False
        PictureBox1.Image = Nothing

        db_show()
    End Sub


    ''' <summary>
    ''' Repeats clerfilter's steps inline instead of calling it, so any change to one must be copied
    ''' to the other.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox4.Clear()
        TextBox5.Clear()
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()
        TextBox9.Clear()
        TextBox10.Clear()

        TextBox11.Clear()
        TextBox12.Clear()
        TextBox13.Clear()
        TextBox14.Clear()
        TextBox15.Clear()
        TextBox16.Clear()
        TextBox15.Clear()
        Jamiyat.Text = ""
        Kanevar.Text = ""
        Email.Text = ""
        Bostan.Checked = False
        AtashNeshani.Checked = False
        GameZobale.Checked = False
        HamleZpbale.Checked = False
        GolzarShohada.Checked = False
        Aramestan.Checked = False
        Gasalkhane.Checked = False
        PictureBox1.Image = Nothing

        db_show()
    End Sub


    ''' <summary>
    ''' Any exception from entakhab is shown as an error box with its message instead of escaping
    ''' the click handler.
    ''' </summary>
    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        Try
            entakhab()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Focusing any of these four boxes moves focus straight to BindingNavigator2, so the user
    ''' cannot type into them.
    ''' </summary>
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter, TextBox4.Enter, TextBox6.Enter, TextBox8.Enter
        Me.ActiveControl = BindingNavigator2
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try
            ' The help path is set_data.buffer, then Form_Main_mali_a1.Helpe_Name, then a fixed
            ' relative page. If starting the process fails, the exception is discarded and nothing
            ' is shown.
            Process.Start(set_data.buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page417.htm")
        Catch ex As Exception
        End Try
    End Sub


    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter opens the current row. A failure in entakhab is shown, and the grid stays as it
        ' is.
        If e.KeyCode = Keys.Enter Then
            Try
                entakhab()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' The dialog is disposed as soon as it closes.
        Form_Tanzimat1.ShowDialog()
        Form_Tanzimat1.Dispose()
    End Sub

    Private Sub Address_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Form_Address.ShowDialog()
    End Sub



    Private Sub Form_Tarif_Deh_a_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Only user code "110" keeps this button. Nothing in this handler makes it visible again,
        ' so once it is hidden it stays hidden.
        If set_data.code <> "110" Then Me.ToolStripButton1.Visible = False

        s1 = ""
        s2 = ""
        s3 = ""
        s4 = ""
        s5 = ""
        s6 = ""
        s7 = ""
        Jamiyat.Text = ""
        Kanevar.Text = ""
        Email.Text = ""
        Bostan.Checked = False
        AtashNeshani.Checked = False
        GameZobale.Checked = False
        HamleZpbale.Checked = False
        GolzarShohada.Checked = False
        Aramestan.Checked = False
        Gasalkhane.Checked = False

        TextBox1.Clear()
        reset()


        Try
            ' Focuses the grid and selects its first cell. Any exception here is swallowed, so a
            ' failure never interrupts showing the form.
            If DataGridView1.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.CurrentRow.Selected = True
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Row 0 decides the direction. For example, rows [True, False, True] all become False, and
    ''' rows [False, True, True] all become True.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If DataGridView1.Rows.Count > 0 Then
            Dim i As Integer
            Dim i1 As Integer
            If DataGridView1.Rows(0).Cells(11).Value = True Then
                For i = 0 To DataGridView1.Rows.Count - 1
                    DataGridView1.Rows(i).Cells(11).Value = False
                Next
            Else
                For i1 = 0 To DataGridView1.Rows.Count - 1
                    DataGridView1.Rows(i1).Cells(11).Value = True
                Next
            End If

        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        Try
            ' Commits a pending cell edit, such as a checkbox the user just clicked, so column 11
            ' holds the latest value before it is read.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        ' Finds FrmFlagShow entries for FormMali from any user other than the current one, in the
        ' same salmali and code_a/sh/b/da/dy scope. If there are any, their trimmed NameKarbar
        ' values are joined with " / " (two rows give "first / second"), shown in the error, and
        ' the restore stops.
        Dim dt As New DataTable
        dt = modPublic.objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='FormMali'  and   CodeKarbar" & " <>" & Val(set_data.code) & " and  salmali='" & SqlText(CStr(set_data.id_salmali)) & "' and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "'  and  code_b='" & SqlText(set_data.code_b) & "'  and code_da='" & SqlText(set_data.code_da) & "' and  code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then

            Dim shenase As String = ""
            For i As Integer = 0 To dt.Rows.Count - 1
                If i = 0 Then
                    shenase = Trim(dt.Rows(i).Item("NameKarbar").ToString)
                Else
                    shenase = shenase & " / " & Trim(dt.Rows(i).Item("NameKarbar").ToString)
                End If
            Next

            Pmsgbox.ShowMessage(1, "نرم افزار فوق توسط کاربر " & shenase & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Reset first so an earlier selection is not carried over. Each checked row adds its
        ' trimmed column 0 value in single quotes. For example, codes 12 and 15 give " '12'  ,
        ' '15' ".
        Form_TaviezDeh.code_dy = ""
        If DataGridView1.Rows.Count > 0 Then
            For J As Integer = 0 To DataGridView1.Rows.Count - 1
                If DataGridView1.Rows(J).Cells(11).Value = True Then
                    If Form_TaviezDeh.code_dy = "" Then
                        Form_TaviezDeh.code_dy = " '" & Trim(DataGridView1.Rows(J).Cells(0).Value.ToString) & "' "
                    Else
                        Form_TaviezDeh.code_dy = Form_TaviezDeh.code_dy & " , '" & Trim(DataGridView1.Rows(J).Cells(0).Value.ToString) & "' "
                    End If

                End If
            Next
        End If

        ' If no row is checked, the user is asked to choose one, focus returns to TextBox1, and
        ' Frm_Restore is not opened.
        If Form_TaviezDeh.code_dy = "" Then
            Pmsgbox.ShowMessage(1, "لطفا دهیاری مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox1.Focus()
            Exit Sub
        End If

        ' Reached only when no other user matched and code_dy holds at least one quoted code.
        Frm_Restore.ShowDialog()

    End Sub


    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Try
            ' Opens the shared connection only if it is closed. If opening fails, a
            ' server-connection error is shown and the print form is not opened.
            If Fensaro.modPublic.cone.State = ConnectionState.Closed Then Fensaro.modPublic.cone.Open()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "ارتباط با سرور برقرار نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' noe is set to 1 before the modal dialog is shown.
        Form_PrintFactorDeh.noe = 1
        Form_PrintFactorDeh.ShowDialog()
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Dim dt As New DataTable
        ClsFunction.ExportToExcel2(dt, "")
    End Sub

End Class
