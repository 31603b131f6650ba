' Links an account to the sub-groups of a group in every fiscal year of the current scope and
' flags the account as linked. It also issues a voucher for the selected grid row by handing off
' to whichever source form is open. Every query in both methods is filtered by the five scope
' codes in set_data (code_a, code_sh, code_b, code_da, code_dy). sabt first checks the grid
' selection, a closed-year condition and test_sand. It then runs the handler of each visible form
' in a fixed order, setting the shared sabt_new flag to False before each call.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' code_g through code_t2 name the account at each level, and a zero means that level is
    ''' absent; that zero pattern picks which account table is flagged at the end. code_groh is the
    ''' group being linked, and code_zirgroh is used only in the final update.
    ''' </summary>
    Private Sub sabtVabaste(ByVal code_g As Integer, ByVal code_k As Integer, ByVal code_m As Integer, ByVal code_t As Integer, ByVal code_t2 As Integer, ByVal code_groh As Integer, ByVal code_zirgroh As Integer)
        Dim dt, dt2 As New DataTable
        Dim i, j As Integer
        ' Fetches every fiscal year code in the scope, so the linking below runs once per year and
        ' the account gets link rows in all of them.
        dt2 = objDbfunctions.FunQry("select code from sal_mali where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        For i = 0 To dt2.Rows.Count - 1
            ' For year i, selects the sub-groups of code_groh in that year that have no link row
            ' yet for this exact account. The NOT EXISTS keeps a repeated call from inserting the
            ' same link twice. Val turns the year code text into a number, and non-numeric text
            ' gives 0.
            dt = objDbfunctions.FunQry(" select code_m from zirgroh_vabaste as a where code_groh='" & code_groh & "' and NOT EXISTS ( select '1'  from ertabat_zirgroh_vabaste   where a.code_m=code_zirgroh and code_groh='" & code_groh & "' and code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "'and salmali=" & Val(dt2.Rows(i)(0).ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "')and salmali=" & Val(dt2.Rows(i)(0).ToString) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                For j = 0 To dt.Rows.Count - 1


                    ' A fresh command is built for each missing sub-group, with its connection
                    ' taken from ClsFunction.setcon.
                    Dim cmd As New SqlCommand
                    cmd.Connection = ClsFunction.setcon()
                    cmd.CommandText = " insert into ertabat_zirgroh_vabaste (salmali, code_groh,code_zirgroh, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_v)values(@salmali,@code_groh,@code_zirgroh,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_v)"
                    cmd.Parameters.AddWithValue("@salmali", Val(dt2.Rows(i)(0).ToString))
                    cmd.Parameters.AddWithValue("@code_groh", code_groh)
                    cmd.Parameters.AddWithValue("@code_zirgroh", dt.Rows(j)(0))
                    cmd.Parameters.AddWithValue("@code_g", code_g)
                    cmd.Parameters.AddWithValue("@code_k", code_k)
                    cmd.Parameters.AddWithValue("@code_m", code_m)
                    cmd.Parameters.AddWithValue("@code_t", code_t)
                    cmd.Parameters.AddWithValue("@code_t2", code_t2)
                    ' New link rows start active, with ertabat 1.
                    cmd.Parameters.AddWithValue("@ertabat", 1)
                    ' code_h holds the account code string that Form_tarif_hasab.code_hasab builds
                    ' from the five level codes, trimmed.
                    cmd.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(code_g, code_k, code_m, code_t, code_t2)))
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    ' The group code and the row's sub-group code are joined as text, so
                    ' code_groh 3 and sub-group 12 store code_v "312".
                    cmd.Parameters.AddWithValue("@code_v", Trim(code_groh & dt.Rows(j)(0).ToString))

                    ' Any insert error is swallowed, so the remaining sub-groups and years are
                    ' still processed and a failed row leaves no message.
                    Try
                        cmd.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                Next
            End If
        Next
        ' Sets ertabat to 1 on existing link rows for code_zirgroh in every year of the scope,
        ' since there is no salmali filter. code_t and code_groh come from the parameters, but
        ' code_g, code_k, code_m and code_t2 are read from Form_tarif_hasab's fields, so this
        ' matches the intended rows only when that form holds the same account.
        objDbfunctions.FunQry(" update  ertabat_zirgroh_vabaste set ertabat='1'  where ( code_t='" & code_t & "' and code_g='" & Form_tarif_hasab.code_g & "' and code_m='" & Form_tarif_hasab.code_m & "' and code_k='" & Form_tarif_hasab.code_k & "' and code_t2='" & Form_tarif_hasab.code_t2 & "'and code_groh=" & code_groh & "  and code_zirgroh=" & code_zirgroh & " ) and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        ' The level pattern picks one table. For example, m=4, t=0, t2=0 flags moein_hasab; m=4,
        ' t=7, t2=0 flags tafsili_hasab; and all three nonzero flags tafsili_hasab2. With code_m =
        ' 0, or with t = 0 but t2 > 0, no table is flagged.
        If code_m > 0 And code_t = 0 And code_t2 = 0 Then
            objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        End If
        If code_m > 0 And code_t > 0 And code_t2 = 0 Then
            objDbfunctions.FunQry(" update tafsili_hasab set noe_vabaste='1' where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        End If
        If code_m > 0 And code_t > 0 And code_t2 > 0 Then
            objDbfunctions.FunQry(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & code_k & "'and code_g='" & code_g & "'and code_m='" & code_m & "' and code_t='" & code_t & "' and code_t2='" & code_t2 & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        End If
    End Sub

    ''' <summary>
    ''' Validates the chosen document, then issues its voucher by dispatching to the open source
    ''' form, and closes this form once the handlers finish.
    ''' </summary>
    Private Sub sabt()
        If DataGridView2.Rows.Count > 0 Then
            ' A grid with rows still has a current row that may not be selected, so an explicit
            ' selection is required.
            If DataGridView2.CurrentRow.Selected = False Then
                Pmsgbox.ShowMessage(1, "لطفا سند مورد نظر را انتخاب کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                Exit Sub
            End If


            Dim DT As New DataTable
            ' Any sanad row with noe 1 or 2 in the current fiscal year marks the year's accounts
            ' as closed. In that case the grid is refreshed through dg_show and nothing is issued.
            DT = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If DT.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                dg_show()
                Exit Sub
            End If
            Dim sanad1 As New SqlDataAdapter
            Dim dddd As New DataSet
            sanad1.SelectCommand = New SqlClient.SqlCommand
            sanad1.SelectCommand.Connection = ClsFunction.setcon()
            ' Looks up the sanad1 id for the document number in the selected row's first cell,
            ' within the current year and scope.
            sanad1.SelectCommand.CommandText = ("SELECT id  FROM  sanad1  where  code_s=@code_s and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
            sanad1.SelectCommand.Parameters.AddWithValue("@code_s", DataGridView2.CurrentRow.Cells(0).Value)
            sanad1.SelectCommand.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
            sanad1.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            sanad1.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            sanad1.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            sanad1.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            sanad1.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            sanad1.SelectCommand.CommandType = CommandType.Text
            sanad1.Fill(dddd, "sanad")
            ' test_sand receives the document number as an integer (Val then CInt, so "15" becomes
            ' 15) and an empty string. A False result stops here without a message of its own.
            If test_sand(CInt(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)), "") = False Then

                Exit Sub
            End If
            ' Rows(0) needs at least one sanad1 match, and an empty result throws. When the id is
            ' "1", the document is reported as already opened; any other id continues to issue the
            ' voucher.
            If Trim(dddd.Tables("sanad").Rows(0)(0).ToString) <> "1" Then


                ' Every visible source form runs its handler in the order written, so several can
                ' run if several forms are open. A False result stops the chain, leaves this form
                ' open and skips the later handlers.
                If Form_Kh_moro_Daramad1.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Kh_daramad() = False Then
                        Exit Sub
                    End If
                End If
                If Form_Kh_Darkhast1.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Kh_Darkhast() = False Then
                        Exit Sub
                    End If
                End If
                If Form_Kh_Takhsis1.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Kh_Takhsis() = False Then
                        Exit Sub
                    End If
                End If
                If Form_Kh_Daryaft2.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Kh_Daryaft() = False Then
                        Exit Sub
                    End If
                End If
                If Form_Kh_AsnadSarrsidShodeh1.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Kh_Form_Kh_AsnadSarrsidShodeh() = False Then
                        Exit Sub
                    End If
                End If
                If Form_Kh_AsnadDarjaryanVosol1.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Kh_Form_Kh_AsnadDarjaryanvosol() = False Then
                        Exit Sub
                    End If
                End If

                If Form_Kh_AsnadVosola.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Kh_Form_Kh_AsnadVosol() = False Then
                        Exit Sub
                    End If
                End If


                If Form_soratvazyat.Visible = True Then
                    sabt_new = False
                    If sabt_Form_soratvazyat() = False Then
                        Exit Sub
                    End If
                End If

                If Form_Kh_AsnadNekol.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Kh_Form_Kh_AsnadNekol() = False Then
                        Exit Sub
                    End If
                End If


                If Form_kartableKh.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Budget_Khartablebodje() = False Then
                        Exit Sub
                    End If
                End If
                If Form_Budget_Mosavab1.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Budget_Mosavab1() = False Then
                        Exit Sub
                    End If
                End If
                If Form_Kh_Nagd.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Kh_Nagd() = False Then
                        Exit Sub
                    End If
                End If
                If Form_Kh_Vosol1.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Kh_Vosol() = False Then
                        Exit Sub
                    End If
                End If
                If Form_Kh_Odat.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Kh_Odat() = False Then
                        Exit Sub
                    End If
                End If
                ' For the two payment handlers, a False result also closes this form before
                ' returning.
                If Form_Kh_Pardakht1.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Kh_Pardakht() = False Then
                        Me.Close()
                        Exit Sub
                    End If
                End If
                If Form_Kh_PardakhtAmaliyat.Visible = True Then
                    sabt_new = False
                    If sabt_Form_Kh_PardakhtAmaliyat() = False Then
                        Me.Close()
                        Exit Sub
                    End If
                End If

                'gabz
                If set_data.code_s = -1 Then
                    ' Negative set_data.code_s values select the receipt-type handlers without
                    ' checking any form's visibility. Their results are not checked, so the chain
                    ' always continues past them.
                    sabt_new = False
                    sabt_Form_GabzAmval()
                End If


                If set_data.code_s = -2 Then
                    sabt_new = False
                    sabt_Form_GabzAmvalResed()
                End If


                If set_data.code_s = -3 Then
                    sabt_new = False
                    sabt_Form_sorattahvil()
                End If
                If Form_sorataglam2.Visible = True Then
                    ' These three handlers first ask for confirmation. Answering No returns
                    ' without closing the form and without running any later handler.
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید سند صادر شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0) = DialogResult.No Then Exit Sub
                    sabt_new = False
                    sabt_Form_Sorataglam()
                End If
                If Form_DaramadTax.Visible = True Then
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید سند صادر شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0) = DialogResult.No Then Exit Sub
                    sabt_new = False
                    sabt_Form_DaramadTax()
                End If

                If Form_Kh_Mororetebarat.Visible = True Then
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید سند صادر شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0) = DialogResult.No Then Exit Sub
                    sabt_new = False
                    sabt_Form_Kh_etebar()
                End If


                ' Reached only when no handler returned False and no confirmation was declined.
                Me.Close()
            Else
                ' The error message includes the trimmed document number from the selected row.
                Pmsgbox.ShowMessage(1, " سند شماره " & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) & "قبلا باز شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            End If
            dddd = Nothing
        Else
            ' An empty grid gets the same selection error as an unselected row.
            Pmsgbox.ShowMessage(1, "لطفا سند مورد نظر را انتخاب کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
        End If

    End Sub

End Class
