' Rebuilds the current unit's rows in p_M_Mohasebe_HogogShowKoliFuShow for a chosen year and
' month, runs the disk step TahyeaDisket, and reports whether that step succeeded. Every delete
' and insert is scoped by the set_data codes code_a, code_sh, code_b, code_da and code_dy, so
' other units' rows are never touched. The inputs are checked first, and the two checkboxes then
' pick one of three sources to fill the table. After TahyeaDisket the table is refilled from a
' single fixed source, and the module-level tahiyeNamedy decides which result message is shown.
Imports fensaro.modPublic
Partial Public Class G_Frm_M_ListBime2
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        ' Rejects a filled te1 with an empty te2; And does not short-circuit, so both sides are
        ' always evaluated, which is harmless here because both are plain Text reads.
        If te1.Text <> "" And te2.Text = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نوع اسخدام را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Exit Sub

        End If
        ' Only the length of the year in t1 is checked; its value later goes through Val, which
        ' yields 0 or the leading digits for non-numeric text.
        If t1.TextLength < 4 Then
            Pmsgbox.ShowMessage(1, "لطفا سال مورد نظر را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Exit Sub

        End If
        Dim noe_es As String = ""
        ' The filter is switched on by te2 but takes its value from te1; if te1 is blank, Val
        ' gives 0 and the filter becomes code_estakhdam='0'.
        If te2.Text.Trim() <> "" Then
            noe_es = " and  code_estakhdam='" & Val(te1.Text) & "'   "
        End If

        ' This unit's rows are emptied first so the table holds only this run's rows for it.
        objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        ' The three sources are exclusive and CheckBox1 wins over CheckBox2. The month is
        ' c1.SelectedIndex + 1, so index 0 gives month 1, and no selection (-1) gives 0.
        If CheckBox1.Checked Then
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from " & _
            " p_M_Mohasebe_Hogog where sal_jari=" & Val(t1.Text) & " and mah_jari=" & Val(c1.SelectedIndex + 1) & _
            "  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & noe_es, ClsFunction.DataType.DataTable)

        Else
            If CheckBox2.Checked Then
                ' Sums magdar per group, so several rows with the same code_p and name_amalkar
                ' collapse into one; olaviat is fixed at 1, and the year and month come from the
                ' inputs rather than from the source rows.
                objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select 1 as olaviat,code_estakhdam," & Val(t1.Text) & " as  sal_jari," & Val(c1.SelectedIndex + 1) & " as  mah_jari, code_p, name_amalkar, sum(magdar) as magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from " & _
                         " p_M_Mohasebe_Moavage_showFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' " & _
                         "and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & noe_es & " group by  code_estakhdam, code_p, name_amalkar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy ", ClsFunction.DataType.DataTable)
            Else


                objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from " & _
                       " p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & noe_es, ClsFunction.DataType.DataTable)
            End If
        End If
        ' When NoeMali is 3, ChAll is ticked and the user answers Yes, disketdeh handles the run.
        ' The method then returns before TahyeaDisket, the refill below and the result message.
        If set_narmafzar.NoeMali = 3 Then
            If ChAll.Checked Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید در تمامی دهیاری ها دیسکت تهیه شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0) = Windows.Forms.DialogResult.Yes Then
                    disketdeh()
                    Exit Sub
                End If
            End If
        End If

        ' Cleared before TahyeaDisket so that a non-empty value read afterwards comes from this
        ' run; a non-empty value is shown as failure.
        tahiyeNamedy = ""
        TahyeaDisket(True, "1")

        Try
            ' After the disk step the unit's rows are rebuilt from p_M_Mohasebe_HogogShowKoliFu,
            ' whatever source was chosen above and without the te1 filter. Any error here is
            ' swallowed, so the result message still appears.
            objDbfunctions.FunQry(" delete  from p_M_Mohasebe_HogogShowKoliFuShow where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" insert into  p_M_Mohasebe_HogogShowKoliFuShow  select olaviat,code_estakhdam, sal_jari, mah_jari, code_p, name_amalkar, magdar, noe_amalkar, Noe, code_a, code_sh, code_b, code_da, code_dy from " & _
                               " p_M_Mohasebe_HogogShowKoliFu('" & set_data.code_da & "','" & set_data.code_dy & "'   ," & 0 & "," & Val(t1.Text) & " ," & Val(c1.SelectedIndex + 1) & " ) where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Catch ex As Exception

        End Try

        If tahiyeNamedy = "" Then
            Pmsgbox.ShowMessage(1, "تهیه دیسکت بیمه انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
        Else
            Pmsgbox.ShowMessage(1, "تهیه دیسکت بیمه انجام نشد", "خطای شماره ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
        End If
        ' Reset so the next run does not start with this run's outcome.
        tahiyeNamedy = ""

    End Sub
End Class
