' Handles menu and toolbar actions of the form: reopening settings, opening the sheet, attachment
' and cheque-printing dialogs, and printing. After the settings dialog closes, the settings
' handler re-reads per-unit options from the samat table into class-level fields and relabels the
' print menu items to match the chosen formats. Those queries filter by the shared key fields
' code_a, code_sh, code_b, code_da and code_dy. Before passing codes and bank details to modal
' forms, the other handlers check that a text box holds a nonzero number, since Val returns 0 for
' blank or non-numeric text.
Option Compare Text

Partial Public Class Form_soratvazyat
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' ShowDialog blocks until the settings form closes, so every query below sees the values saved
    ''' there. Each query filters samat by the same five key fields.
    ''' </summary>
    Private Sub تنظیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنظیماتToolStripMenuItem.Click
        Form_Tanzimat1.ShowDialog()
        ' sh ends as 0 when kotrol_sh_chek is zero. Any nonzero flag makes it take the h_ch value
        ' instead, so flag 1 with h_ch 5 leaves sh = 5.
        sh = objDbfunctions.FunQry("select kotrol_sh_chek from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Byte)
        If sh Then
            sh = objDbfunctions.FunQry("select h_ch from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Byte)
        End If
        Dim dt_samat As New DataTable
        dt_samat = objDbfunctions.FunQry(" select CopySharhKoli,CopyNameHesab from samat where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        ' With no matching samat row, both copy options fall back to False rather than keeping
        ' their earlier values.
        If dt_samat.Rows.Count > 0 Then
            CopySharhKoli = dt_samat.Rows(0)(0)
            CopyNameHesab = dt_samat.Rows(0)(1)
        Else
            CopySharhKoli = False
            CopyNameHesab = False
        End If
        copysharhkoliSoratrize = objDbfunctions.FunQry("select copysharhkoliSoratrize  from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Byte)
        formatgabzanbar = objDbfunctions.FunQry("select formatgabzanbar  from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
        formatsoratmajles = objDbfunctions.FunQry("select formatsoratmajles  from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
        formatDarkhastKharid = objDbfunctions.FunQry("select formatDarkhastKharid  from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)

        ' Only a stored value of 0 selects the format 1 caption; any other value, such as 1 or 2,
        ' shows format 2. The two captions below follow the same rule.
        If formatgabzanbar = 0 Then
            ToolStripMenuItem5.Text = "قبض رسید انبار فرمت 1"
        Else
            ToolStripMenuItem5.Text = "قبض رسید انبار فرمت 2"
        End If
        If formatsoratmajles = 0 Then
            صورتمجلسToolStripMenuItem.Text = "صورتمجلس فرمت 1"
        Else
            صورتمجلسToolStripMenuItem.Text = "صورتمجلس فرمت 2"
        End If
        If formatDarkhastKharid = 0 Then
            ToolStripMenuItem4.Text = "برگ درخواست خرید کالا و خدمات فرمت 1"
        Else
            ToolStripMenuItem4.Text = "برگ درخواست خرید کالا و خدمات فرمت 2"
        End If


        Dim dt As New DataTable
        dt = objDbfunctions.FunQry(" select  arzesh from arzesh_seting where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code ", ClsFunction.DataType.DataTable)

        Dim dt_takhfif As New DataTable
        dt_takhfif = objDbfunctions.FunQry(" select  takhfif from arzesh_seting where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code ", ClsFunction.DataType.DataTable)
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click


        ' A saved sheet is recognised by a positive number in t4. Blank text gives 0 and opens
        ' nothing.
        If (Val(t4.Text) > 0) Then
            ' Calling ShowDialog on a form that is already visible raises
            ' InvalidOperationException, so the visibility check prevents that.
            If Not Form_sanad_ha1a.Visible Then
                Form_sanad_ha1a.ShowDialog()
            End If

        End If
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' The emptiness check reads TextboxX_fensaro4, but the key passed to the attachment view
        ' comes from TextBox1.
        If Val(TextboxX_fensaro4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "برگه فوق خالی می باشد",  _
                               "خطا",  _
                               MessageBoxButtons.OK, MessageBoxIcon.Error, _
                               MessageBoxDefaultButton.Button1, _
                               MessageBoxOptions.RightAlign, _
                               MsgBoxStyle.OkOnly)
        Else
            ' Noe and code_s are set before ShowDialog so the attachment form has them when it
            ' opens modally.
            Form_zamayemS1.Noe = 2
            Form_zamayemS1.code_s = Val(TextBox1.Text)
            Form_zamayemS1.ShowDialog()
            Form_zamayemS1.Dispose()
        End If
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click

        ' Printing needs two conditions in turn: the sheet must be saved, and then the cheque
        ' details form must hold a nonzero t1 after db_show runs.
        If Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "برگه فوق ثبت نشده است",  _
                               "خطا",  _
                               MessageBoxButtons.OK, MessageBoxIcon.Error, _
                               MessageBoxDefaultButton.Button1, _
                               MessageBoxOptions.RightAlign, _
                               MsgBoxStyle.OkOnly)
        Else
            Form_moshakhasat_chek2.db_show()
            If Val(Form_moshakhasat_chek2.t1.Text) = 0 Then
                Pmsgbox.ShowMessage(1, "مشخصات چک ثبت نشده است", _
                               "خطا", _
                               MessageBoxButtons.OK, MessageBoxIcon.Error, _
                               MessageBoxDefaultButton.Button1, _
                               MessageBoxOptions.RightAlign, _
                               MsgBoxStyle.OkOnly)
            Else

                ' The five account codes and the bank id and name are copied into the print form
                ' before it opens.
                Form_ChapChek2.code_g = g1
                Form_ChapChek2.code_k = k1
                Form_ChapChek2.code_m = m1
                Form_ChapChek2.code_t = t1
                Form_ChapChek2.code_t2 = t2
                ' Clearing first means the next assignment raises TextChanged even when the bank
                ' id equals the text already there. Setting the same Text again would raise no
                ' event.
                Form_ChapChek2.TextBox1.Text = ""
                Form_ChapChek2.TextBox1.Text = TIdBank.Text
                Form_ChapChek2.TextBox2.Text = TNameBank.Text
                Form_ChapChek2.ShowDialog()

            End If
        End If
    End Sub

    Private Sub تعریفدستهچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفدستهچکToolStripMenuItem.Click
        Form_Tarife_Daste_Chek.ShowDialog()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' The menu item prints through the form's own print method, with no guard on whether the
        ' sheet is saved.
        print()
    End Sub
   
End Class
