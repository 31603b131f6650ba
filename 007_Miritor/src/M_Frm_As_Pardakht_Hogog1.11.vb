' Builds and shows a payroll allowance report for the code, fiscal year and organisation chosen on
' the form. A menu click collects each positive allowance amount into its own labelled row. It
' then looks up each person's latest personal bank account in effect on the first of the chosen
' month and writes it into that row. The filled table feeds a Crystal Reports document, which is
' shown modally in the shared Form_gozaresh viewer. Each text value spliced into SQL goes through
' SqlText, while the entered code goes through Val.
Imports fensaro

Partial Public Class M_Frm_As_Pardakht_Hogog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a single-quoted SQL literal, e.g.
    ''' O'Hara becomes O''Hara; Nothing yields an empty string, so callers never concatenate a null.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Runs the whole flow synchronously on the UI thread: one union query, then one account query
    ''' per returned row, then the modal report.
    ''' </summary>
    Private Sub فرمت2ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمت2ToolStripMenuItem1.Click

        Dim dtt As New DataTable, dtr As DataTable
        dtt.Columns.Add("code_p")
        dtt.Columns.Add("name_p")
        dtt.Columns.Add("codemeli")
        dtt.Columns.Add("shheshab")
        dtt.Columns.Add("mazaya")
        dtt.Columns.Add("mab", GetType(Decimal)) 'نوع داده ای حتما باید مشخص شود
        dtt.Columns.Add("shhesab")

        Dim dtpersona As New DataTable
        Dim objds As New DataSetFishPay


        Dim q As String = ""

            ' Seven SELECTs, one per allowance column, each emit only rows whose amount is above
            ' zero and tag them with a fixed label in mazaya, so a person gets one row per
            ' non-zero allowance. All branches share the same filters: code from Val(t1.Text),
            ' which gives 0 for non-numeric text, the fiscal year and the five set_data codes.
            ' UNION drops rows identical in every column. name_p, codemeli and shhesab start
            ' empty, and shhesab is filled below.
            q = q & " SELECT code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,N'سایر مزایا' as mazaya," & _
                                                                     "mabalg_joze as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab " & _
                                                                     "from    p_As_Pardakht_HogogMazya  where mabalg_joze>0   and    code='" & Val(t1.Text) & " '  and  salmali='" & SqlText(id_salmali) & " '       and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   " & _
                                                                     " union  SELECT code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,N'اضافه کاری' as mazaya," & _
                                                                     "azafekari as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab from    p_As_Pardakht_HogogMazya  where azafekari>0   and    code='" & Val(t1.Text) & " '  and  salmali='" & SqlText(id_salmali) & " '       and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   " & _
                                                                       " union  SELECT code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,N'حق ماموریت' as mazaya," & _
                                                               "mamoriat as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab from    p_As_Pardakht_HogogMazya  where mamoriat>0   and    code='" & Val(t1.Text) & " '  and  salmali='" & SqlText(id_salmali) & " '       and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   " & _
  " union  SELECT code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,N'جمعه و تعطیلات' as mazaya," & _
                                                               "jime as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab from    p_As_Pardakht_HogogMazya  where jime>0   and    code='" & Val(t1.Text) & " '  and  salmali='" & SqlText(id_salmali) & " '       and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   " & _
" union  SELECT code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,N'عیدی و پاداش' as mazaya," & _
                                                               "eidi as mab, code_a, code_sh, code_b, code_da, code_dy ,'' as shhesab from    p_As_Pardakht_HogogMazya  where eidi>0  and    code='" & Val(t1.Text) & " ' and  salmali='" & SqlText(id_salmali) & " '       and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   " & _
 " union  SELECT code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,N'سپرده بر حقوق' as mazaya," & _
                                                              "sepordeBarhogog as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab  from    p_As_Pardakht_HogogMazya  where sepordeBarhogog>0   and    code='" & Val(t1.Text) & " '  and  salmali='" & SqlText(id_salmali) & " '       and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   " & _
 " union  SELECT code_p ,'' as name_p ,'' as codemeli ,'' as shheshab ,N'رفاهی' as mazaya," & _
                                                              "refahi as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab  from    p_As_Pardakht_HogogMazya  where refahi>0   and    code='" & Val(t1.Text) & " '  and  salmali='" & SqlText(id_salmali) & " '       and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   "

        ' Item(0) of each result row is code_p, which the account lookup below relies on.
        dtr = objDbfunctions.FunQry(q, ClsFunction.DataType.DataTable)

        ' With no rows the lookup is skipped and the empty table still goes to the report.
        If dtr.Rows.Count > 0 Then

            For bn As Integer = 0 To dtr.Rows.Count - 1

                Dim dt_shhesab As New DataTable
                ' Picks the person's personal account whose tarikh_ejra is the latest one not
                ' after the first day of the selected month, within the same organisation codes.
                ' SelectedIndex + 1 turns the list position into a month number. For example, 1402
                ' in t6 and a set_mah value of 05 give the bound 1402/05/01. Dates compare as
                ' text, so the ordering holds only for values with the same zero-padded layout.
                dt_shhesab = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & SqlText(Trim(dtr.Rows(bn).Item(0).ToString)) & "' and tarikh_ejra <='" & SqlText((Trim(t6.Text) & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString) & "/01'       and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & SqlText(Trim(dtr.Rows(bn).Item(0).ToString)) & "'      and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  and tarikh_ejra <='" & SqlText((Trim(t6.Text) & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString) & "/01' )", ClsFunction.DataType.DataTable)

                ' With no account the row keeps the empty shhesab from the query; if several
                ' accounts share the latest date, the first returned one is used.
                If dt_shhesab.Rows.Count > 0 Then
                    dtr.Rows(bn).Item("shhesab") = Trim(dt_shhesab.Rows(0).Item(0).ToString)
                End If
            Next

        End If

            Dim rep As New rep_fish_hogogPay2

            rep_set.seting(rep)
            rep.SetDataSource(dtr)
            ' mah uses the same SelectedIndex + 1 month number as the account lookup, so the
            ' heading and the date bound name the same month.
            rep.SetParameterValue("sal", Trim(t6.Text))
            rep.SetParameterValue("mah", Trim(set_name_mah(c1.SelectedIndex + 1)))
            ' When NoeMali is 3 the company parameter is a fixed prefix plus the TDeh text read
            ' from the G_Frm_M_gozaresh_Hogog01a instance, so that field must already be filled;
            ' otherwise the shared name_shercat is used.
            If NoeMali = 3 Then

                rep.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))

            Else

                rep.SetParameterValue("shercat", Trim(name_shercat))

            End If

            rep.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))

            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            ' ShowDialog blocks until the viewer closes. The source is then cleared before Close
            ' and Dispose, so the shared viewer never holds a disposed report on its next use.
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep.Close()
            rep.Dispose()
    End Sub


    Private Sub TDeh_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TDeh.TextChanged

    End Sub
End Class
