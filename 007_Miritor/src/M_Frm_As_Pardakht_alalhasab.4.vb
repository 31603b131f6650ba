' Builds and shows a bank payment list report for one payment run, and opens related dialogs from
' toolbar buttons. The print routine looks up a bank name, reads the grouped payment rows for the
' run, fetches each person's latest account number effective before the chosen month, and fills a
' typed DataSet table row by row. It then loads up to three signer titles and names, sets the
' report parameters and shows the report modally. Every query filters on the same five codes from
' set_data: code_a, code_sh, code_b, code_da and code_dy.
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports Fensaro
Partial Public Class M_Frm_As_Pardakht_alalhasab
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Opens the tariff form only when a samat row matches the five current codes and its twelfth
    ''' column (index 11) is True. set_data.set_data_mali_shardari runs before the form is shown. If
    ''' no row matches, nothing happens.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Dim dt As New DataTable

        dt = objDbfunctions.FunQry(" select * from samat where code_a='" & set_data.code_a & "' " & _
                     " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                     " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then


            If dt.Rows(0)(11) = True Then

                set_data.set_data_mali_shardari()

                calriro.Form_show.Form_Tarife_Daste_Chek_show()

            End If


        End If


    End Sub

    Private Sub print()

        ' While ToolStripButton7 is disabled, print does nothing.
        If ToolStripButton7.Enabled = False Then


        Else
            Dim Dt As New DataTable
            Dim mahName As String

            ' Takes the first active bank-type row matching code_g through code_t2 and the five
            ' codes. mahName stays empty when no row is found.
            Dt = objDbfunctions.FunQry("SELECT name_sazeman from p_sazeman_show where noe = N'بانک' and geyre_faal='0' and code_g='" & code_g & "'  and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'      and code_a='" & set_data.code_a & "' " & _
                   " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                   " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            mahName = ""
            If Dt.Rows.Count > 0 Then
                mahName = Trim(Dt.Rows(0)(0).ToString)
            End If
            ' Grouping by every selected column collapses identical view rows for a person into
            ' one. Val turns t1's text into its leading number, so "12a" becomes 12 and empty text
            ' becomes 0.
            Dt = objDbfunctions.FunQry("SELECT     code_p, name_p + ' ' + family_p as name, family_p, code_h, name_h, code_g, code_k, code_m, code_t, mabalg_joze as mablag_k FROM   p_As_Pardakht_alalhasab_show " & _
                                " where     code='" & Val(t1.Text) & " ' and   salmali='" & set_data.id_salmali & " '" & _
                                "       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                                " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & _
                                "    GROUP BY code_p,name_p,family_p,code_h,name_h,code_g,code_k,code_m,code_t,mabalg_joze ", ClsFunction.DataType.DataTable)


            ' With no payment rows, no report is built.
            If Dt.Rows.Count < 1 Then
                Exit Sub
            End If

            Dim ds As New DataSet1
            Dim i As Integer = 0
            Dim hesab As String = ""
            Dim mablagcheq As Decimal = 0

            Dim dtp2 As New DataTable

            With Dt
                For i = 0 To .Rows.Count - 1
                    hesab = ""
                    mablagcheq = 0
                    dtp2 = New DataTable
                    mablagcheq = Val(.Rows(i).Item("mablag_k").ToString)

                    ' Finds the account number with the latest tarikh_ejra that is not after the
                    ' first day of the chosen month. For example, t6 text 1402 with c1 index 2
                    ' gives the cutoff string 1402/ followed by set_mah(3) and /01. Dates are
                    ' compared as strings, so this depends on a fixed-width year/month/day format.
                    ' Single quotes in t6 are doubled before being inserted.
                    dtp2 = objDbfunctions.FunQry(" select shomare_hesab from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(Dt.Rows(i)(0).ToString) & "'" & _
                                                 " and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01'       and code_a='" & set_data.code_a & "' " & _
                                                 " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                                                 " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                                                 " and tarikh_ejra in (select max(tarikh_ejra) from p_ep_Bank where   NoeHesab=N'حساب شخص'  and  code_p='" & Trim(Dt.Rows(i)(0).ToString) & "' " & _
                                                 "     and code_a='" & set_data.code_a & "' " & _
                                                 " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                                                 " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                                                 " and tarikh_ejra <='" & (Replace(Trim(t6.Text), "'", "''") & "/" & set_mah(Val(c1.SelectedIndex) + 1)).ToString & "/01' )", ClsFunction.DataType.DataTable)
                    If dtp2.Rows.Count > 0 Then
                        hesab = Trim(dtp2.Rows(0)(0).ToString)

                    End If
                    ' One person without an account number stops the whole print after an error
                    ' message. Rows already added to ds are discarded with it.
                    If hesab = "" Then
                        Pmsgbox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                    If hesab <> "" Then
                        ' The columns are the sequence number i + 1, person code, full name,
                        ' account number and amount.
                        ds.Tables("list_hogog_bang").Rows.Add(New Object() {i + 1, Trim(Dt.Rows(i)(0).ToString), Trim(Dt.Rows(i)(1).ToString), hesab, mablagcheq})
                    Else
                        hesab = "0"
                    End If
                Next
            End With

            Dim rpt As New rep_list_hogog_bang
            rep_set.seting(rpt)

            rpt.SetDataSource(ds)
            Dim semat1 As String = ""
            Dim semat2 As String = ""
            Dim semat3 As String = ""

            Dim name1 As String = ""
            Dim name2 As String = ""
            Dim name3 As String = ""
            Dim date1 As String


            date1 = Trim(t6.Text) & "/" & set_mah(Val(c1.SelectedIndex) + 1).ToString & "/01"
            ' The signer lookups below use set_data.date_roze as their reference date.
            date1 = set_data.date_roze


            ' Each signer slot (first, second and third, chosen by the amzakonade literal) takes
            ' the first row whose date_as to date_ta range contains date1. If no row matches, that
            ' slot's title and name stay empty strings.
            Dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date1 & "' and date_ta>='" & date1 & "' and amzakonade=N'اول'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)


            If Dt.Rows.Count > 0 Then
                semat1 = Trim(Dt.Rows(0)(0).ToString)
                name1 = Trim(Dt.Rows(0)(1).ToString)

            End If


            Dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date1 & "' and date_ta>='" & date1 & "' and amzakonade=N'دوم'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)


            If Dt.Rows.Count > 0 Then
                semat2 = Trim(Dt.Rows(0)(0).ToString)
                name2 = Trim(Dt.Rows(0)(1).ToString)

            End If

            Dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date1 & "' and date_ta>='" & date1 & "' and amzakonade=N'سوم'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)


            If Dt.Rows.Count > 0 Then
                semat3 = Trim(Dt.Rows(0)(0).ToString)
                name3 = Trim(Dt.Rows(0)(1).ToString)

            End If

            rpt.SetParameterValue("samat1", semat1)
            rpt.SetParameterValue("name1", name1)

            rpt.SetParameterValue("samat2", semat2)
            rpt.SetParameterValue("name2", name2)
            rpt.SetParameterValue("samat3", semat3)
            rpt.SetParameterValue("name3", name3)

            ' c2 index 0 gives the bank title followed by mahName, which may be empty. Any other
            ' index gives the plain title.
            If c2.SelectedIndex = 0 Then
                rpt.SetParameterValue("list", "لیست علی الحساب بانک " & mahName)
            Else
                rpt.SetParameterValue("list", "لیست علی الحساب")
            End If
            rpt.SetParameterValue("sal", Trim(t6.Text))
            rpt.SetParameterValue("pay", Trim(t1.Text))
            ' The month name uses the same index + 1 mapping as set_mah, so both refer to the same
            ' month.
            rpt.SetParameterValue("mah", Trim(set_name_mah((c1.SelectedIndex + 1)).ToString))
            rpt.SetParameterValue("shercat", Trim(set_data.name_shercat))
            ' The print date is dRemoteDate converted to the Shamsi calendar by
            ' MiladiToShamsi.tabdil, not a date taken from the form.
            rpt.SetParameterValue("tarikh", MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))


            ' After the modal viewer closes, its source is cleared before the report is closed and
            ' disposed. This leaves the shared Form_gozaresh holding no reference to the disposed
            ' report.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rpt.Close()
            rpt.Dispose()

        End If
    End Sub
    ''' <summary>
    ''' This only calls print, which itself rechecks whether this button is enabled.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click


        print()

    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click


        G_Frm_M_ListBankMelli1AlalHesab.ShowDialog()

    End Sub
End Class
