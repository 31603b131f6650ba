' Part of the form that deletes a group code, which must exist in groh_vabaste and have no
' subgroups, along with its relation rows, once the user confirms.
Partial Public Class Form_tarif_hasab_Vabaste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each check that fails shows an error and puts focus back on TextBox1, so the user can
    ''' correct the code and try again.
    ''' </summary>
    Private Sub del1()
        ' Trim makes a code of only spaces count as empty, so no query runs until something is
        ' entered.
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد گروه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()

        Else

            ' The entered code is trimmed and single quotes are doubled to fit inside the quoted
            ' literal. It must match a group for the current id_salmali and the form's code_a,
            ' code_sh, code_b, code_da and code_dy values.
            dtab = objDbfunctions.FunQry("SELECT code_m from groh_vabaste  where  salmali='" & id_salmali & "' and   code_m ='" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "کد گروه " & TextBox1.Text & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
            Else
                ' Deletion is refused while any zirgroh_vabaste row with the same context still
                ' refers to this group code.
                dtab = objDbfunctions.FunQry("SELECT code_groh from zirgroh_vabaste  where code_groh ='" & Replace(Trim(TextBox1.Text), "'", "''") & "' and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                If dtab.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "کد گروه " & TextBox1.Text & " مورد استفاده قرار گرفته است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox1.Focus()
                Else
                    ' Nothing is deleted unless the user answers Yes.
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBox1.Text & " حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        ' The group row is removed first, then its rows in ertabat_groh_vabaste
                        ' and ertabat_zirgroh_vabaste, all matched on the same code and context
                        ' codes.
                        objDbfunctions.FunQry(" delete from groh_vabaste where   code_m='" & Replace(Trim(TextBox1.Text), "'", "''") & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry(" delete from ertabat_groh_vabaste where   code_groh='" & Replace(Trim(TextBox1.Text), "'", "''") & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        objDbfunctions.FunQry(" delete from ertabat_zirgroh_vabaste where   code_groh='" & Replace(Trim(TextBox1.Text), "'", "''") & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                        ' Reset runs only after the three deletes have been issued.
                        Reset()
                    End If
                End If
            End If
        End If
    End Sub


End Class
