' Handles the toolbar actions of the list form. The build button first resets shared totals and
' checks the year box. It then either runs disketdeh for the current unit, or, in batch mode, for
' every registered dehyari the user may access. In batch mode it swaps each row's codes into
' set_data before each call and restores the saved codes afterwards. Escape and the close button
' both close the form.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class G_Frm_M_ListMaliyat
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Clears the shared header fields and accumulated totals so values from an earlier run do
        ' not carry into the next disketdeh call.
        ShKarkah = "" : NameKarfarma = "" : Adreess = ""
        Sbimebikari = 0 : SbimeKarfarma = 0 : Sbimekarkar = 0
        tadatadmard = 0 : tadadzan = 0 : jammazamazamashmolbadastmozd = 0

        ' A year needs at least four characters, so "140" stops here with an error while "1403"
        ' passes.
        If t1.TextLength < 4 Then
            Pmsgbox.ShowMessage(1, "لطفا سال مورد نظر را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Only NoeMali 3 with ChAll ticked runs the batch over many dehyaris; every other case
        ' falls through to a single disketdeh("") call.
        If NoeMali = 3 Then
            If ChAll.Checked = True Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید در تمامی دهیاری ها دیسکت تهیه شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
                    Exit Sub
                End If
                Dim dt As New DataTable
                Dim sh_here As String = ""
                Dim dtDe As New DataTable
                ' Reads the user's highest access level from UserD. The level picks which code
                ' column limits the batch.
                dtDe = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & Replace(CStr(code_karbar), "'", "''") & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)
                If dtDe.Rows.Count > 0 Then
                    ' Levels 5 to 1 map to code_dy, code_da, code_b, code_sh and code_a. For
                    ' example, level 4 keeps only rows whose code_da matches a UserD row of this
                    ' user with the same code_a, code_sh, code_b and code_da. Any other value,
                    ' including an empty max, leaves sh_here empty, so the query below adds no
                    ' access filter.
                    If Val(dtDe.Rows(0)(0).ToString) = 5 Then
                        sh_here = " and code_dy in( select  code_dy from Fensaro_SysAll.dbo.UserD where Id='" & Replace(CStr(code_karbar), "'", "''") & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da and a.code_dy=code_dy  ) "
                    End If
                    If Val(dtDe.Rows(0)(0).ToString) = 4 Then
                        sh_here = " and code_da in( select  code_da from Fensaro_SysAll.dbo.UserD where Id='" & Replace(CStr(code_karbar), "'", "''") & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da   ) "

                    End If
                    If Val(dtDe.Rows(0)(0).ToString) = 3 Then
                        sh_here = " and code_b in( select  code_b from Fensaro_SysAll.dbo.UserD where Id='" & Replace(CStr(code_karbar), "'", "''") & "' and  a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b    ) "

                    End If
                    If Val(dtDe.Rows(0)(0).ToString) = 2 Then
                        sh_here = " and code_sh in( select  code_sh from Fensaro_SysAll.dbo.UserD where Id='" & Replace(CStr(code_karbar), "'", "''") & "' and  a.code_a=code_a and a.code_sh=code_sh   ) "

                    End If
                    If Val(dtDe.Rows(0)(0).ToString) = 1 Then
                        sh_here = " and code_a in( select  code_a from Fensaro_SysAll.dbo.UserD where Id='" & Replace(CStr(code_karbar), "'", "''") & "' and  a.code_a=code_a   ) "

                    End If
                End If

                ' Columns are read by position in the loop: 0 to 4 are the codes and 5 is the name
                ' passed to disketdeh.
                dt = objDbfunctions.FunQry("SELECT        code_a, code_sh, code_b, code_da, code_dy,name_dy FROM            dehyari as a  WHERE        (sabt = 1) " & sh_here, ClsFunction.DataType.DataTable)
                Dim a1, a2, a3, a4, a5 As String
                ' Saves the current set_data codes, because the loop overwrites them for each row.
                a1 = set_data.code_a : a2 = set_data.code_sh : a3 = set_data.code_b : a4 = set_data.code_da : a5 = set_data.code_dy
                If dt.Rows.Count > 0 Then
                    tahiyeNamedy = ""
                    For i As Integer = 0 To dt.Rows.Count - 1
                        set_data.code_a = dt.Rows(i)(0).ToString.Trim
                        set_data.code_sh = dt.Rows(i)(1).ToString.Trim
                        set_data.code_b = dt.Rows(i)(2).ToString.Trim
                        set_data.code_da = dt.Rows(i)(3).ToString.Trim
                        set_data.code_dy = dt.Rows(i)(4).ToString.Trim
                        ' disketdeh reads the location codes from set_data, so they must be
                        ' assigned before this call.
                        disketdeh(dt.Rows(i)(5).ToString.Trim)
                    Next
                End If
                ' After the loop, a non-empty tahiyeNamedy is shown as the list of dehyaris whose
                ' build did not finish.
                If tahiyeNamedy = "" Then
                    Pmsgbox.ShowMessage(1, "تهیه دیسکت انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Else
                    Pmsgbox.ShowMessage(1, "تهیه دیسکت برای دهیاری های " & tahiyeNamedy & " انجام نشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
                tahiyeNamedy = ""
                ' Restores the saved codes and reapplies the chosen fiscal year, so the form
                ' returns to its prior unit.
                set_data.code_a = a1 : set_data.code_sh = a2 : set_data.code_b = a3 : set_data.code_da = a4 : set_data.code_dy = a5
                set_data.setSalmali(DateSalentekhabi)
                Exit Sub
            End If
        End If
        ' Non-batch path: builds for whatever unit set_data currently holds.
        disketdeh("")

    End Sub

    Private Sub G_Frm_M_ListBime_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, the same as ToolStripButton1.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Me.Close()
    End Sub
End Class
