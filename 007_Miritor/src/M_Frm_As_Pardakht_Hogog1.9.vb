' Builds and shows a payment-slip report of extra pay components for one payment code, fiscal year
' and organisational unit. The toolbar handler assembles a union of seven queries that turn each
' positive pay-component column into its own labelled row. It then looks up each employee's bank
' account as of the selected month, binds the rows to a Crystal report and shows it in a shared
' viewer form. Two other handlers keep the filter inputs in step: one shows or hides the year and
' range controls, and the other reformats a typed date as it changes.
Imports CrystalDecisions.CrystalReports.Engine.ReportDocument
Partial Public Class M_Frm_As_Pardakht_Hogog1
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Dim dt1 As New DataTable
        dt1.Columns.Add("code_p")
        dt1.Columns.Add("name_p")
        dt1.Columns.Add("codemeli")
        dt1.Columns.Add("shheshab")
        dt1.Columns.Add("mazaya")
        dt1.Columns.Add("mab", GetType(Decimal))
        dt1.Columns.Add("shhesab")

        Dim dt_p As New DataTable
        Dim ds1 As New DataSetFishPay()
        Dim sql As String = ""

        ' Each SELECT turns one amount column into rows carrying a fixed label in mazaya and the
        ' amount in mab, and keeps only amounts above zero. For example, an employee with eidi 500
        ' and refahi 200 gets two rows and no rows for the zero components. All seven parts filter
        ' on the same code, fiscal year and five unit codes.
        sql = sql & " SELECT code_p ,''" & " as name_p" & " ,''" & " as codemeli" & " ,''" & " as shheshab" & " ,N'سایر مزایا'" & " as mazaya" & ",mabalg_joze as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab from    p_As_Pardakht_HogogMazya  where mabalg_joze>0   and    code='" & Val(t1.Text) & " '  and  " _
            & "salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
        sql = sql & " union  SELECT code_p ,''" & " as name_p" & " ,''" & " as codemeli" & " ,''" & " as shheshab" & " ,N'اضافه کاری'" & " as mazaya" & ",azafekari as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab from    p_As_Pardakht_HogogMazya  where azafekari>0   and    code='" & Val(t1.Text) & " '  and  " _
    & "salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "

        sql = sql & " union  SELECT code_p ,''" & " as name_p" & " ,''" & " as codemeli" & " ,''" & " as shheshab" & " ,N'حق ماموریت'" & " as mazaya" & ",mamoriat as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab from    p_As_Pardakht_HogogMazya  where mamoriat>0   and    code='" & Val(t1.Text) & " '  and  " _
& "salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "

        sql = sql & " union  SELECT code_p ,''" & " as name_p" & " ,''" & " as codemeli" & " ,''" & " as shheshab" & " ,N'جمعه و تعطیلات'" & " as mazaya" & ",jime as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab from    p_As_Pardakht_HogogMazya  where jime>0   and    code='" & Val(t1.Text) & " '  and  " _
& "salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
        sql = sql & " union  SELECT code_p ,''" & " as name_p" & " ,''" & " as codemeli" & " ,''" & " as shheshab" & " ,N'عیدی و پاداش'" & " as mazaya" & ",eidi as mab, code_a, code_sh, code_b, code_da, code_dy ,'' as shhesab from    p_As_Pardakht_HogogMazya  where eidi>0  and    code='" & Val(t1.Text) & " ' and  " _
& "salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "

        sql = sql & " union  SELECT code_p ,''" & " as name_p" & " ,''" & " as codemeli" & " ,''" & " as shheshab" & " ,N'سپرده بر حقوق'" & " as mazaya" & ",sepordeBarhogog as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab  from    p_As_Pardakht_HogogMazya  where sepordeBarhogog>0   and    code='" & Val(t1.Text) & " '  and  " _
& "salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
        sql = sql & " union  SELECT code_p ,''" & " as name_p" & " ,''" & " as codemeli" & " ,''" & " as shheshab" & " ,N'رفاهی'" & " as mazaya" & ",refahi as mab, code_a, code_sh, code_b, code_da, code_dy,'' as shhesab  from    p_As_Pardakht_HogogMazya  where refahi>0   and    code='" & Val(t1.Text) & " '  and  " _
& "salmali='" & id_salmali & " '       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "


        ' UNION drops rows that are identical in every selected column, so two components can only
        ' collapse into one row if their label, amount and codes all match.
        dt_p = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        If dt_p.Rows.Count > 0 Then
            For i As Integer = 0 To dt_p.Rows.Count - 1
                Dim dt_sh As New DataTable
                ' Finds the personal account whose tarikh_ejra is the latest one not after the
                ' first day of the selected month. That date is built as year text from t6, then
                ' set_mah of the 1-based month index, then 01. Column 0 of dt_p is code_p.
                dt_sh = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & Replace(Trim(dt_p.Rows(i)(0).ToString), "'", "''") & "' and tarikh_ejra <='" & Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1) & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & Replace(Trim(dt_p.Rows(i)(0).ToString), "'", "''") & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and tarikh_ejra <='" & Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1) & "/01' )", ClsFunction.DataType.DataTable)
                ' An employee with no matching account keeps the empty shhesab that the query gave
                ' it. When several accounts share the latest date, only the first row returned is
                ' used.
                If dt_sh.Rows.Count > 0 Then
                    dt_p.Rows(i)("shhesab") = Trim(dt_sh.Rows(0)(0).ToString)
                End If
            Next
        End If

        Dim rep As New rep_fish_hogogPay
        seting(rep)
        rep.SetDataSource(dt_p)
        rep.SetParameterValue("sal", Trim(t6.Text))
        rep.SetParameterValue("mah", Trim(set_name_mah(c1.SelectedIndex + 1)))
        ' When NoeMali is 3, the company parameter is built from the village name typed on another
        ' form instead of name_shercat.
        If NoeMali = 3 Then
            rep.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            rep.SetParameterValue("shercat", Trim(name_shercat))
        End If
        ' The print-date parameter is the remote server date, passed through tabdil.
        rep.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        ' The Finally block detaches the report from the shared viewer, then closes and disposes
        ' it even if the dialog throws. This stops the next use of Form_gozaresh from holding a
        ' released report.
        Try
            Form_gozaresh.ShowDialog()
        Finally
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep.Close()
            rep.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 hides every extra filter control. Any other index shows the range controls, selects
    ''' the first range option and seeds the year box. Any exception is swallowed, so a failed
    ''' toggle leaves the controls as they were.
    ''' </summary>
    Private Sub c3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c3.SelectedIndexChanged
        Try
            If c3.SelectedIndex = 0 Then
                LabelX20.Visible = False
                ta1.Visible = False
                LabelX22.Visible = False
                TextboxX_fensaroAll1.Visible = False
                LabelX21.Visible = False
                Combobox_fensaro1.Visible = False
            Else
                LabelX20.Visible = False
                ta1.Visible = False
                LabelX22.Visible = True
                TextboxX_fensaroAll1.Visible = True
                LabelX21.Visible = True
                Combobox_fensaro1.Visible = True
                Combobox_fensaro1.SelectedIndex = 0
                ' The first four characters of tabdil's conversion of the remote date become the
                ' default value.
                TextboxX_fensaroAll1.Text = Microsoft.VisualBasic.Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
            End If
            ' ta1 is hidden in both branches and is cleared here, so it never keeps an earlier
            ' value after a mode change.
            ta1.Clear()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Strips the slashes, reads the digits with Val and reformats them, so typing 14020115 becomes
    ''' 1402/01/15. Empty or non-numeric text gives Val 0, which formats as "//". Assigning that
    ''' text raises TextChanged again, and the Else branch then clears it.
    ''' </summary>
    Private Sub ta1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ta1.TextChanged
        If Trim(ta1.Text) <> "//" And Trim(ta1.Text) <> "" Then
            ta1.Text = Format(Val(Replace(ta1.Text, "/", "")), "####/##/##")
            ' Replacing Text resets the caret, so it is moved back to the end to let the user keep
            ' typing.
            ta1.SelectionStart = Len(ta1.Text)
        Else
            ta1.Clear()
        End If
    End Sub
End Class
