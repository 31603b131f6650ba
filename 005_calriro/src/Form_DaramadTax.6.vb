' Handlers on a tax-income form that check preconditions before opening the cheque-details and
' cheque-print dialogs, and that save the current record's selection checkbox to DaramadTax2. The
' queries filter by the same organisational keys from set_data (code_a, code_sh, code_b, code_da,
' code_dy), and most also filter by the fiscal year id_salmali. Each failed check shows an error
' through Pmsgbox and returns before any dialog opens. After each checkbox update, db_show reloads
' the form. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports mivirel.modPublic
Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        ' The separators are stripped before Val, so "1,250,000" becomes 1250000. An empty or
        ' non-numeric amount gives 0 and blocks the dialog.
        If Val(Replace(TextboxX_fensaro4.Text, ",", "")) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Dim kotrol_sh_chek As Boolean = False
            ' This reads a single byte setting and turns it into a Boolean: zero becomes False and
            ' any nonzero value becomes True.
            kotrol_sh_chek = objDbFunctions.FunQry("select kotrol_sh_chek from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Byte)
            If kotrol_sh_chek = False Then
                Pmsgbox.ShowMessage(1, "در تنظیمات امکان استفاده از دسته چک انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' The check-book lookup runs only when t4 is empty. When t4 already has a value, the
            ' dialog opens without looking for an open check book.
            If t4.Text = "" Then
                Dim DTB As New DataTable
                ' A vazeat of 0 or NULL counts as an open book. The account codes g1 through t2
                ' narrow the search to the current bank account.
                DTB = objDbFunctions.FunQry("SELECT sh_chek  FROM moror_dasta_chek where  code_gb ='" & g1 & "'  and  code_kb ='" & k1 & "' and code_mb ='" & m1 & "' and  code_tb ='" & t1 & "'  and  code_t2b ='" & t2 & "'  and  salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and (vazeat=0 or vazeat is null) ", ClsFunction.DataType.DataTable)
                If DTB.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "برای بانک فوق دسته چک تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            Form_moshakhasat_chek2.ShowDialog()
        End If
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        ' The form stops only when both the text and the Tag of t4 are zero or non-numeric. A
        ' value in either one lets it go on.
        If Val(t4.Text) = 0 And Val(t4.Tag) = 0 Then
            Pmsgbox.ShowMessage(1, "برگه فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' db_show loads data into the cheque-details form without showing it. Its t1 field then
        ' tells whether cheque details exist for this record.
        Form_moshakhasat_chek2.db_show()
        If Val(Form_moshakhasat_chek2.t1.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "مشخصات چک ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The account codes are set before ShowDialog, so they are already in place when the print
        ' form loads.
        Form_ChapChek2.code_g = g1
        Form_ChapChek2.code_k = k1
        Form_ChapChek2.code_m = m1
        Form_ChapChek2.code_t = t1
        Form_ChapChek2.code_t2 = t2

        ' Clearing the box first means the next assignment always changes the text, even when the
        ' bank id is the same as last time.
        Form_ChapChek2.TextBox1.Text = ""
        Form_ChapChek2.TextBox1.Text = TIdBank.Text
        Form_ChapChek2.TextBox2.Text = TNameBank.Text
        Form_ChapChek2.ShowDialog()
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        print()
    End Sub
    Private Sub CheckBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox2.MouseUp

        ' Entekhab is saved as '0' or '1' for the row whose code_s equals Val(TextBox1.Text). The
        ' KeyUp handler below runs the same updates, so keyboard input is saved the same way as a
        ' mouse click.
        If CheckBox2.Checked = False Then
            objDbFunctions.FunQry("update  DaramadTax2 set Entekhab='0'  where   code_s='" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Else
            objDbFunctions.FunQry("update  DaramadTax2 set Entekhab='1'  where    code_s='" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
        ' The form reloads from the database, so the display shows the stored value.
        db_show()
    End Sub

    ''' <summary>
    ''' KeyUp fires on the release of any key, not only the key that toggles the box. Each release
    ''' writes the current Checked state again.
    ''' </summary>
    Private Sub CheckBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox2.KeyUp
        If CheckBox2.Checked = False Then
            objDbFunctions.FunQry("update  DaramadTax2 set Entekhab='0'  where     code_s='" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Else
            objDbFunctions.FunQry("update  DaramadTax2 set Entekhab='1'  where     code_s='" & Val(TextBox1.Text) & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
        db_show()
    End Sub

    ''' <summary>
    ''' The check-book definition dialog is modal. The next check-book lookup in ButtonX6_Click
    ''' queries the database again.
    ''' </summary>
    Private Sub تعریفدستهچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفدستهچکToolStripMenuItem.Click
        Form_Tarife_Daste_Chek.ShowDialog()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' This menu item runs the same print routine as the toolbar handler above.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        print()
    End Sub
End Class
