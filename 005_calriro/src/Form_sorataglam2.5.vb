' Handles the cheque actions of the cheque-entry form: entering cheque details, printing a cheque,
' marking a row as selected and opening cheque-book setup or printing. Every query is limited by
' the shared fields code_a, code_sh, code_b, code_da and code_dy, and some also by id_salmali and
' the account codes g1, k1, m1, t1 and t2. t4 holds the saved record's number. An empty or zero t4
' changes what entering details requires and blocks cheque printing.
Option Compare Text
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_chekad4 As calriro.chekadTexbox.TextboxX_chekad


    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        ' Thousands separators are removed before Val, so "1,250,000" becomes 1250000. An empty or
        ' non-numeric amount gives 0 and is rejected.
        If Val(Replace(TextboxX_chekad4.Text, ",", "")) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else
            Dim find As Boolean = False


            ' The kotrol_sh_chek setting is read with the Byte data type and stored in a Boolean,
            ' so a zero result counts as cheque books being disabled.
            find = objDbfunctions.FunQry("select kotrol_sh_chek from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Byte)

            If Not find Then
                Pmsgbox.ShowMessage(1, "در تنظیمات امکان استفاده از دسته چک انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else

                ' Only an unsaved record, with an empty t4, must have an unused cheque available.
                ' A saved record goes straight to the details dialog.
                If t4.Text = "" Then
                    Dim TableMoshakhasat As New DataTable
                    ' A cheque counts as unused when vazeat is 0 or NULL. The search is limited to
                    ' the selected account codes g1 to t2 and the current fiscal year.
                    TableMoshakhasat = objDbfunctions.FunQry("SELECT sh_chek  FROM moror_dasta_chek where  code_gb ='" & g1 & "'  and  code_kb ='" & k1 & "' and code_mb ='" & m1 & "' and  code_tb ='" & t1 & "'  and  code_t2b ='" & t2 & "'  and  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (vazeat=0 or vazeat is null) ", ClsFunction.DataType.DataTable)
                    If TableMoshakhasat.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "برای بانک فوق دسته چک تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        ' Leaving here keeps the details dialog from opening when no cheque is
                        ' available.
                        Exit Sub
                    End If
                End If


                Form_moshakhasat_chek2.ShowDialog()

            End If

        End If
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        ' Val returns 0 for an empty t4, so printing needs a saved record.
        If Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "برگه فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' db_show loads the stored cheque details into Form_moshakhasat_chek2, so its t1 can
            ' be checked next.
            Form_moshakhasat_chek2.db_show()
            If Val(Form_moshakhasat_chek2.t1.Text) = 0 Then
                Pmsgbox.ShowMessage(1, "مشخصات چک ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else

                ' Copies the account codes to the print form before it opens, because it is shown
                ' modally right after.
                Form_ChapChek2.code_g = g1
                Form_ChapChek2.code_k = k1
                Form_ChapChek2.code_m = m1
                Form_ChapChek2.code_t = t1
                Form_ChapChek2.code_t2 = t2


                Form_ChapChek2.TextBox1.Text = ""
                Form_ChapChek2.TextBox1.Text = TIdBank.Text
                Form_ChapChek2.TextBox2.Text = TNameBank.Text

                Form_ChapChek2.ShowDialog()
            End If
        End If
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        print()
    End Sub


    ''' <summary>
    ''' The mouse handler here and the key handler below write the same update, so a click or a key
    ''' toggle is saved either way. The row's code_s comes from TextBox1 through Val, so non-numeric
    ''' text targets code_s 0.
    ''' </summary>
    Private Sub CheckBox2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBox2.MouseUp
        If Not (CheckBox2.Checked) Then
            objDbfunctions.FunQry("update  SoratAglam2 set Entekhab='0'  where   code_s='" & Val(TextBox1.Text) & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Else
            objDbfunctions.FunQry("update  SoratAglam2 set Entekhab='1'  where    code_s='" & Val(TextBox1.Text) & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        End If
        ' Reloads the form so it shows the Entekhab value just written.
        db_show()
    End Sub

    ''' <summary>
    ''' Keyboard version of the mouse handler above, with the same '0' or '1' update for the current
    ''' row.
    ''' </summary>
    Private Sub CheckBox2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox2.KeyUp
        If Not (CheckBox2.Checked) Then
            objDbfunctions.FunQry("update  SoratAglam2 set Entekhab='0'  where     code_s='" & Val(TextBox1.Text) & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Else
            objDbfunctions.FunQry("update  SoratAglam2 set Entekhab='1'  where     code_s='" & Val(TextBox1.Text) & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        End If
        db_show()
    End Sub

    Private Sub تعریفدستهچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفدستهچکToolStripMenuItem.Click
        Form_Tarife_Daste_Chek.ShowDialog()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Prints through the same print routine as the toolbar handler above.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        print()

    End Sub

End Class
