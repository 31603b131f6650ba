' Backs a form for editing and deleting rulings, with a lookup that fills t16 from markaz_hazene
' as t15 is typed. Every query is limited to the shared code_a, code_sh, code_b, code_da and
' code_dy values. The ruling being edited is identified by t5.Tag, and the person by t1. Deletion
' first runs blocking checks, then removes the ruling's rows from three tables and clears a date
' on an earlier salary ruling for end-of-service types. It then resets the inputs, proposes the
' next ruling number and refreshes F_Frm_Ev_Ahkam; saving is left to sabt.
Partial Public Class F_Frm_Ev_Ahkam_Moshakhasat
    Inherits System.Windows.Forms.Form



    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        sabt()
    End Sub


    Private Sub t15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t15.TextChanged
        Dim result As New DataTable


        ' The code is matched as Val(t15.Text), so "007" and "7" both query code_m='7', and empty
        ' text queries code_m='0'.
        result = objDbfunctions.FunQry_mali("select name_m from markaz_hazene where salmali=" & _
      Trim(id_salmali) & " and  code_m='" & Val(t15.Text) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If result.Rows.Count > 0 Then

            t16.Text = Trim(result.Rows(0)(0).ToString)


        Else
            ' No match blanks the name, so t16 never keeps a name from an earlier code.
            t16.Text = ""
        End If

        ' A lone "0" is cleared. This raises TextChanged again with empty text, which runs the
        ' lookup once more.
        If Trim(t15.Text) = "0" Then
            t15.Clear()
        End If
    End Sub

    Private Sub delete()
        ' Keyboard or other callers are ignored while the delete button is disabled, so the button
        ' state alone gates deletion.
        If ToolStripButton5.Enabled = False Then
            Exit Sub
        End If
        Dim c As DataTable
        Dim tarikh_v As String
        Dim hazf_shod As Boolean = False
        c = New DataTable

        ' Deletion is blocked if the same person has another ruling with a higher olaviat than
        ' this one. Example: with rulings at olaviat 1, 2 and 3, only the olaviat-3 ruling can be
        ' deleted.
        c = objDbfunctions.FunQry("select olaviat FROM p_Ev_Ahkam_Moshakhasat where  code_p='" & Replace(Trim(t1.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sh_hokm<>N'" & Replace(Trim(t5.Tag), "'", "''") & "'  and olaviat > (select olaviat FROM p_Ev_Ahkam_Moshakhasat where  sh_hokm =N'" & Replace(Trim(t5.Tag), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )  ", ClsFunction.DataType.DataTable)
        If c.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حکم فوق قابل حذف نمی باشد حکم ها باید به ترتیب از آخر حذف شوند", "خطا")

            Exit Sub
        End If

        ' This and the next check only find rows when the ruling being deleted has olaviat '1',
        ' the person's first ruling. Such a ruling is kept if dependent records already reference
        ' the person.
        c = objDbfunctions.FunQry("select code_p FROM p_av_sanavat_tarikh where code_p in  (select code_p FROM p_Ev_Ahkam_Moshakhasat where  sh_hokm =N'" & Replace(Trim(t5.Tag), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and olaviat='1')  ", ClsFunction.DataType.DataTable)
        If c.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای پرسنل فوق ذخیره سنوات ثبت شده است", "خطا")
            Exit Sub
        End If
        c = objDbfunctions.FunQry("select code_p FROM p_Ev_Hokm_Kosor_moshakhasat where code_p in  (select code_p FROM p_Ev_Ahkam_Moshakhasat where  sh_hokm =N'" & Replace(Trim(t5.Tag), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and olaviat='1')  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If c.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "برای پرسنل فوق حکم کسورات و تعهدات ثبت شده است", "خطا")
            Exit Sub
        End If


        ' Answering No leaves every table untouched, because all deletes come after this prompt.
        If Pmsgbox.ShowMessage(1, "با حذف اطلاعات فوق اطلاعات مزایا و سایر عوامل نیز حذف می شود آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            ' The FrmFlag row lives in the system database, keyed by form name, user and the
            ' numeric value of t5.Tag, with salmali '0'.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =" & Val(Trim(t5.Tag)) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)


            objDbfunctions.FunQry("delete from p_Ev_Ahkam_Moshakhasat where sh_hokm =N'" & Replace(Trim(t5.Tag), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)


            objDbfunctions.FunQry("delete from p_Ev_Ahkam_Hogog where sh_hokm =N'" & Replace(Trim(t5.Tag), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("delete from p_Ev_Ahkam_Sayer where sh_hokm =N'" & Replace(Trim(t5.Tag), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            ' Set only after all three deletes succeed. From here on, a later failure shows the
            ' real exception text instead of the "in use" message.
            hazf_shod = True



            c = objDbfunctions.FunQry("SELECT noe,vaziat FROM p_Ev_Anvae_Hokm where anvan =N'" & Replace(Trim(tt1.Text), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If c.Rows.Count > 0 Then
                ' For end-of-service types, the day before tt7 is computed in Gregorian and
                ' converted back to Shamsi. The person's latest salary ruling whose date_atabar
                ' equals that day then has the date cleared. Example: if tt7 converts to
                ' 2020-03-21, the date matched is the Shamsi form of 2020-03-20.
                If Trim(c.Rows(0)(1).ToString) = "پایان خدمت" Then
                    tarikh_v = ""


                    Dim d As DateTime

                    d = DateAdd(DateInterval.Day, -1, CDate(shamsi_to_miliadi.tabdil(tt7.Text)))
                    Dim year, month As Integer
                    Dim day As Integer
                    year = d.Year
                    Dim dt1 As DateTime

                    dt1 = DateAdd(DateInterval.Day, -1, CDate(shamsi_to_miliadi.tabdil(tt7.Text)))
                    month = dt1.Month
                    Dim dt2 As DateTime
                    dt2 = DateAdd(DateInterval.Day, -1, CDate(shamsi_to_miliadi.tabdil(tt7.Text)))
                    day = dt2.Day
                    tarikh_v = Replace(MiladiToShamsi.tabdil(year, month, day), "'", "''")
                    objDbfunctions.FunQry("update p_Ev_Ahkam_Moshakhasat   set date_atabar='' where date_atabar='" & tarikh_v & "' and   code_p='" & Replace(Trim(t1.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   olaviat in (select max( olaviat) from   p_Ev_Ahkam_Moshakhasat_show   where  code_p='" & Replace(Trim(t1.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  noe_hokm=N'حقوق' and  date_atabar='" & tarikh_v & "' )", ClsFunction.DataType.DataTable)

                End If
            End If
            tt1.Clear()
            t5.Clear()
            t5.Tag = ""
            tt2.Clear()
            c1.Text = ""
            t8.Clear()
            t11.Clear()
            tt3.Clear()
            t15.Clear()
            tt5.Clear()
            tt6.Clear()
            tt7.Clear()
            tt8.Clear()
            t22.Clear()
            ' Called after the inputs are cleared, so the form returns to new-entry mode with
            ' blank fields.
            set_sabt()
            tt1.Focus()
            ' sh_hokm is cast to a number so "10" sorts above "9". The next number is the highest
            ' plus one, for example 41 gives 42, or 1 when no rulings exist.
            c = objDbfunctions.FunQry("SELECT sh_hokm FROM p_Ev_Ahkam_Moshakhasat_show       where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ORDER BY CAST(sh_hokm AS numeric(20, 0)) DESC ", ClsFunction.DataType.DataTable)

            If c.Rows.Count > 0 Then
                t5.Text = Val(c.Rows(0)(0).ToString) + 1
            Else
                t5.Text = 1
            End If
            F_Frm_Ev_Ahkam.dg2_show()


            ' Relies on F_Frm_Ev_Ahkam having a current grid row after dg2_show. Column 2 supplies
            ' the person code whose employment date refills tt5.
            c = objDbfunctions.FunQry("SELECT date_estakhdam FROM p_Ev_Ahkam_Moshakhasat_show where code_p=N'" & Replace(Trim(F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            If c.Rows.Count > 0 Then
                tt5.Text = Trim(c.Rows(0)(0).ToString)

            End If
        Catch ex As Exception
            ' Before hazf_shod is set, any error is taken to mean the data is referenced
            ' elsewhere. Deletes that already ran are not undone.
            If hazf_shod Then
                Pmsgbox.ShowMessage(1, ex.Message, "خطا")
                Exit Try
            End If
            Pmsgbox.ShowMessage(1, " اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا")
        End Try

    End Sub

    ''' <summary>
    ''' The toolbar button only delegates, so the enabled check inside delete still applies.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        delete()

    End Sub

End Class
