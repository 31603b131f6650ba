' Prints or previews an expense voucher report for the voucher number in TextBox1, built from the
' grid lines of that voucher. It first picks one grid line to carry the payment. A bank line with
' column 13 set is preferred, then any bank, petty-cash or prepayment line, then a line passing
' TestTankhah; when any row has column 19 checked, only those rows are considered. That line
' supplies the amount, cheque number, payee and address. The method then walks every row to fill
' up to three debit and three credit slots with amounts and account labels, spells the chosen
' amount in words through Adad and Three, and builds the certification text. Finally it loads the
' header and voucher rows into a DataSetSanad, sets the report parameters and selection formula,
' and either prints directly or shows Form_gozaresh; Option Compare Text makes the string
' comparisons here case-insensitive.
Option Compare Text

Imports calriro.mTahvolSanad
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ChapMostagim True sends the report straight to the printer, and False shows it in
    ''' Form_gozaresh and waits for that dialog to close. Every lookup is keyed on the shared fields
    ''' id_salmali, code_a, code_sh, code_b, code_da and code_dy, and the SQL adapters run on the
    ''' shared connection con.
    ''' </summary>
    Private Sub SanadHazine3Deh(ByVal ChapMostagim As Boolean)

        ' An unchecked CheckBox2 ends the method before any query runs, and the error message
        ' names the voucher number taken from TextBox1.
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If

        ' k becomes 1 when at least one grid row has column 19 set. From then on every search pass
        ' looks only at those rows, and the selection formula at the end limits the report to
        ' their r values. When no row is set, k stays 0 and all rows are considered.
        Dim k, h As Integer
        k = 0
        h = 0
        For h = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(h).Cells(19).Value = True Then
                k = 1
                Exit For
            End If
        Next
        Dim ShrahBaankS As String = ""
        Dim alaghe As Boolean = False
        Dim sh1 As String = ""
        Dim dt10d_t As New DataTable
        Dim dt10r As New DataTable
        Dim shBanksh As String = ""
        ' TedadRadif holds the column 6 amount of the one chosen line, not a count of rows. A zero
        ' value stops the report at the check after the search passes.
        Dim TedadRadif As Decimal
        ' p receives the chosen line's column 7 text and is used both in the payee wording and as
        ' the ShomareChek parameter.
        Dim p As String = ""
        Dim dsS As DataSetSanad
        Dim ee2, MabHorofi, tahod, ee5, sherh2 As String
        Dim t1, t2, t3, t1m, t2m, t3m As Double
        Dim dt11a2 As DataTable
        Dim sha1, sha2, sha3, sha4, sha5, sha6, sh2, sh3, sh4, sh5, sh6, sh7, sh8 As String

        ' Three search passes follow, in order of preference. Each one stops at its first match,
        ' and each later pass acts only when the earlier ones left dt10r empty or alaghe False, so
        ' at most one line ever supplies the amount, cheque number and payee details.
        If DataGridView1.Rows.Count > 0 Then
            For h = 0 To DataGridView1.Rows.Count - 1
                If k = 0 Then
                    ' Empty column 13 cells are set to False so that the Boolean test below
                    ' compares a real value instead of DBNull.
                    If IsDBNull(DataGridView1.Rows(h).Cells(13).Value) = True Then
                        DataGridView1.Rows(h).Cells(13).Value = False
                    End If
                    ' First preference is a line with a positive column 6 amount that
                    ' TestShartBankR accepts and whose column 13 is True. Within this pass dt10r
                    ' is still empty whenever this test runs, because the loop exits as soon as
                    ' dt10r gets a row.
                    If dt10r.Rows.Count < 1 And CDec(DataGridView1.Rows(h).Cells(6).Value.ToString) > 0 And TestShartBankR(h) = True And DataGridView1.Rows(h).Cells(13).Value = True Then
                        ' The name_hv of the dependent account, matched on the line's code columns
                        ' 8, 9, 10, 11, 16, 14 and 15, becomes sh1, which is later passed as the
                        ' shhesab parameter. If no row matches, sh1 keeps its earlier value.
                        dt10d_t = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(h).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(h).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(h).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(h).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(h).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(h).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(h).Cells(15).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                        If dt10d_t.Rows.Count > 0 Then sh1 = Trim(dt10d_t.Rows(0).Item(0).ToString)
                        ' Cheque details for the line are found by its r value in column 18 and by
                        ' the voucher number. The columns come back as name, phone and address in
                        ' that order, and the Item(0), Item(1) and Item(2) reads below rely on
                        ' that order.
                        dt10r = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(h).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                        If dt10r.Rows.Count < 1 Then dt10r.Rows.Add(New Object() {"", DBNull.Value, ""})
                        ' Column 7 is the cheque number, kept as text with any leading zeros.
                        p = Trim(DataGridView1.Rows(h).Cells(7).Value.ToString)

                        ' Because the loop exits right after this match, the += adds just this one
                        ' line's amount to the starting zero.
                        TedadRadif += Val(DataGridView1.Rows(h).Cells(6).Value.ToString)
                        ' Only the address is used when the phone is blank. Otherwise the address,
                        ' the phone label and the phone are joined, so address A and phone 123
                        ' give "A - label : 123".
                        If Trim(dt10r.Rows(0).Item(1).ToString) = "" Then
                            ShrahBaankS = Trim(dt10r.Rows(0).Item(2).ToString)
                        Else
                            ShrahBaankS = Trim(dt10r.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt10r.Rows(0).Item(1).ToString)
                        End If
                        ' shBanksh takes the name column of the cheque details and is later passed
                        ' as the Darvagh parameter.
                        shBanksh = Trim(dt10r.Rows(0).Item(0).ToString)
                        ' alaghe marks that a payment line was found. It picks the payee
                        ' certification wording.
                        alaghe = True
                        Exit For
                    End If

                ElseIf k = 1 Then
                    If IsDBNull(DataGridView1.Rows(h).Cells(13).Value) Then DataGridView1.Rows(h).Cells(13).Value = False
                    ' This is the same test as in the k = 0 branch, but column 19 must also be
                    ' True, so only selected lines can supply the payment details.
                    If DataGridView1.Rows(h).Cells(19).Value = True And dt10r.Rows.Count < 1 And CDec(DataGridView1.Rows(h).Cells(6).Value.ToString) > 0 And TestShartBankR(h) = True And DataGridView1.Rows(h).Cells(13).Value = True Then
                        dt10d_t = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(h).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(h).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(h).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(h).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(h).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(h).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(h).Cells(15).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                        If dt10d_t.Rows.Count > 0 Then sh1 = Trim(dt10d_t.Rows(0).Item(0).ToString)
                        dt10r = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(h).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                        If dt10r.Rows.Count < 1 Then dt10r.Rows.Add(New Object() {"", DBNull.Value, ""})
                        p = Trim(DataGridView1.Rows(h).Cells(7).Value.ToString)

                        TedadRadif += Val(DataGridView1.Rows(h).Cells(6).Value.ToString)

                        If Trim(dt10r.Rows(0).Item(1).ToString) = "" Then
                            ShrahBaankS = Trim(dt10r.Rows(0).Item(2).ToString)
                        Else
                            ShrahBaankS = Trim(dt10r.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt10r.Rows(0).Item(1).ToString)
                        End If
                        shBanksh = Trim(dt10r.Rows(0).Item(0).ToString)
                        alaghe = True
                        Exit For
                    End If
                End If
            Next

            ' The second pass has an effect only when the first pass found nothing. It drops the
            ' column 13 requirement and also accepts a line through TestShartTankhah or
            ' TestShartPhishPardakht. Once the first pass has filled dt10r, the dt10r.Rows.Count <
            ' 1 test fails on every row and nothing here changes.
            For h = 0 To DataGridView1.Rows.Count - 1
                If k = 0 Then
                    If IsDBNull(DataGridView1.Rows(h).Cells(13).Value) = True Then
                        DataGridView1.Rows(h).Cells(13).Value = False
                    End If
                    If dt10r.Rows.Count < 1 And CDec(DataGridView1.Rows(h).Cells(6).Value.ToString) > 0 And _
                    (TestShartBankR(h) = True Or TestShartTankhah(h) = True Or TestShartPhishPardakht(h) = True) Then
                        dt10d_t = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(h).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(h).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(h).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(h).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(h).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(h).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(h).Cells(15).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                        If dt10d_t.Rows.Count > 0 Then sh1 = Trim(dt10d_t.Rows(0).Item(0).ToString)
                        dt10r = objDbfunctions.FunQry("SELECT  vagh name_m ,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(h).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                        ' The placeholder row keeps the Rows(0) reads below from failing when a
                        ' petty-cash or prepayment line has no cheque details. Its phone value
                        ' is empty, so the address text is used without the phone label.
                        If dt10r.Rows.Count < 1 Then dt10r.Rows.Add(New Object() {"", DBNull.Value, ""})
                        p = Trim(DataGridView1.Rows(h).Cells(7).Value.ToString)

                        TedadRadif += Val(DataGridView1.Rows(h).Cells(6).Value.ToString)
                        If Trim(dt10r.Rows(0).Item(1).ToString) = "" Then
                            ShrahBaankS = Trim(dt10r.Rows(0).Item(2).ToString)
                        Else
                            ShrahBaankS = Trim(dt10r.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt10r.Rows(0).Item(1).ToString)
                        End If
                        shBanksh = Trim(dt10r.Rows(0).Item(0).ToString)
                        alaghe = True
                        Exit For
                    End If

                ElseIf k = 1 Then
                    ' Column 13 is not read in this branch, so it is not normalised first as it is
                    ' in the k = 0 branch.
                    If DataGridView1.Rows(h).Cells(19).Value = True And dt10r.Rows.Count < 1 And CDec(DataGridView1.Rows(h).Cells(6).Value.ToString) > 0 And _
                 (TestShartBankR(h) = True Or TestShartTankhah(h) = True Or TestShartPhishPardakht(h) = True) Then
                        dt10d_t = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(h).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(h).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(h).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(h).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(h).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(h).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(h).Cells(15).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                        If dt10d_t.Rows.Count > 0 Then sh1 = Trim(dt10d_t.Rows(0).Item(0).ToString)
                        dt10r = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(h).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                        If dt10r.Rows.Count < 1 Then dt10r.Rows.Add(New Object() {"", DBNull.Value, ""})
                        p = Trim(DataGridView1.Rows(h).Cells(7).Value.ToString)

                        TedadRadif += Val(DataGridView1.Rows(h).Cells(6).Value.ToString)
                        If Trim(dt10r.Rows(0).Item(1).ToString) = "" Then
                            ShrahBaankS = Trim(dt10r.Rows(0).Item(2).ToString)
                        Else
                            ShrahBaankS = Trim(dt10r.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt10r.Rows(0).Item(1).ToString)
                        End If
                        shBanksh = Trim(dt10r.Rows(0).Item(0).ToString)
                        alaghe = True
                        Exit For
                    End If

                End If

            Next
        End If

        ' The third pass runs only when neither earlier pass matched. A line accepted by
        ' TestTankhah is then treated as a petty-cash line.
        If alaghe = False Then


            If DataGridView1.Rows.Count > 0 Then
                For h = 0 To DataGridView1.Rows.Count - 1

                    If k = 0 Then
                        If IsDBNull(DataGridView1.Rows(h).Cells(13).Value) = True Then
                            DataGridView1.Rows(h).Cells(13).Value = False
                        End If
                        If TestTankhah(h) = True Then
                            ' Here dt10r receives the name_hv result instead of cheque details, so
                            ' its Item(0) later supplies the name in the petty-cash wording. If
                            ' the lookup returns no row, dt10r stays empty and the report is
                            ' skipped at the check below.
                            dt10r = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(h).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(h).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(h).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(h).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(h).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(h).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(h).Cells(15).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                            p = Trim(DataGridView1.Rows(h).Cells(7).Value.ToString)

                            TedadRadif += Val(DataGridView1.Rows(h).Cells(6).Value.ToString)
                            ' With no cheque details available, the Darvagh name comes from grid
                            ' column 4, and ShrahBaankS stays empty.
                            shBanksh = Trim(DataGridView1.Rows(h).Cells(4).Value.ToString)
                            ' alaghe stays False so that the petty-cash certification text is
                            ' chosen later.
                            alaghe = False
                            Exit For
                        End If
                    ElseIf k = 1 Then
                        If DataGridView1.Rows(h).Cells(19).Value = True And TestTankhah(h) = True Then
                            dt10r = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(h).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(h).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(h).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(h).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(h).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(h).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(h).Cells(15).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                            p = Trim(DataGridView1.Rows(h).Cells(7).Value.ToString)

                            TedadRadif += Val(DataGridView1.Rows(h).Cells(6).Value.ToString)
                            shBanksh = Trim(DataGridView1.Rows(h).Cells(4).Value.ToString)
                            alaghe = False
                            Exit For
                        End If
                    End If

                Next
            End If
        End If

        ' The report is built only when some pass left a row in dt10r and the chosen amount is
        ' positive. Otherwise the method ends without any message.
        If dt10r.Rows.Count > 0 And TedadRadif > 0 Then

            ' A slot counts as free while its amount is zero, so these resets let the loop below
            ' fill the first three debit lines and the first three credit lines in grid order.
            t1 = 0 : t2 = 0 : t3 = 0
            t1m = 0 : t2m = 0 : t3m = 0

            sha1 = "" : sha2 = "" : sha3 = "" : sha4 = "" : sha5 = "" : sha6 = ""

            Dim dt1 As DataTable
            dt11a2 = New DataTable
            dt1 = New DataTable

            ' Every grid row is visited here, not only the rows with column 19 set, so the six
            ' slots describe the whole voucher.
            For h = 0 To DataGridView1.Rows.Count - 1

                ' This looks up the account name with parameters taken from the line's code
                ' columns. The slot assignments below read the first row of dt11a2 as the label.
                Dim cmH As New SqlClient.SqlDataAdapter(" select name_h from serch_hasab where salmali=@salmali and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", con)
                cmH.SelectCommand.Parameters.AddWithValue("@salmali", Trim(CStr(id_salmali)))
                cmH.SelectCommand.Parameters.AddWithValue("@code_g", Trim(DataGridView1.Rows(h).Cells(8).Value.ToString))
                cmH.SelectCommand.Parameters.AddWithValue("@code_k", Trim(DataGridView1.Rows(h).Cells(9).Value.ToString))
                cmH.SelectCommand.Parameters.AddWithValue("@code_m", Trim(DataGridView1.Rows(h).Cells(10).Value.ToString))
                cmH.SelectCommand.Parameters.AddWithValue("@code_t", Trim(DataGridView1.Rows(h).Cells(11).Value.ToString))
                cmH.SelectCommand.Parameters.AddWithValue("@code_t2", Trim(DataGridView1.Rows(h).Cells(16).Value.ToString))
                ' If(code_a, "") passes an empty string whenever the shared key is Nothing. The
                ' same pattern is used for every code parameter in this method.
                cmH.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
                cmH.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                cmH.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
                cmH.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
                cmH.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
                dt11a2 = New DataTable
                cmH.Fill(dt11a2)
                ' This looks up the subgroup name on columns 14, 15, 20, 21 and 22. When a name is
                ' found it is appended to the account label after " - ", so account X and subgroup
                ' Y give "X - Y".
                Dim cmZ As New SqlClient.SqlDataAdapter(" select name_m from zirgroh_vabaste where salmali=@salmali and code_groh=@code_groh and code_m=@code_m and code_m1=@code_m1 and code_m2=@code_m2 and code_m3=@code_m3 and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", con)
                cmZ.SelectCommand.Parameters.AddWithValue("@salmali", Trim(CStr(id_salmali)))
                cmZ.SelectCommand.Parameters.AddWithValue("@code_groh", Trim(DataGridView1.Rows(h).Cells(14).Value.ToString))
                cmZ.SelectCommand.Parameters.AddWithValue("@code_m", Trim(DataGridView1.Rows(h).Cells(15).Value.ToString))
                cmZ.SelectCommand.Parameters.AddWithValue("@code_m1", Trim(DataGridView1.Rows(h).Cells(20).Value.ToString))
                cmZ.SelectCommand.Parameters.AddWithValue("@code_m2", Trim(DataGridView1.Rows(h).Cells(21).Value.ToString))
                cmZ.SelectCommand.Parameters.AddWithValue("@code_m3", Trim(DataGridView1.Rows(h).Cells(22).Value.ToString))
                cmZ.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
                cmZ.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                cmZ.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
                cmZ.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
                cmZ.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
                dt1 = New DataTable
                cmZ.Fill(dt1)
                sherh2 = ""
                If dt1.Rows.Count > 0 Then
                    sherh2 = " - " & dt1.Rows(0).Item(0).ToString.Trim
                End If

                ' A positive column 5 amount puts the line into the debit slots t1 to t3, labelled
                ' sha1 to sha3. Any other line goes to the credit slots t1m to t3m, labelled sha4
                ' to sha6, with its column 6 amount. Lines past the third on either side are not
                ' shown. A credit line with a zero amount leaves its slot free, so the next credit
                ' line overwrites its label.
                If CDec(DataGridView1.Rows(h).Cells(5).Value.ToString) > 0 Then
                    If t1 = 0 Then
                        t1 = CDec(DataGridView1.Rows(h).Cells(5).Value.ToString)
                        sha1 = dt11a2.Rows(0).Item(0).ToString.Trim & sherh2
                    ElseIf t2 = 0 Then
                        t2 = CDec(DataGridView1.Rows(h).Cells(5).Value.ToString)

                        sha2 = dt11a2.Rows(0).Item(0).ToString.Trim & sherh2

                    ElseIf t3 = 0 Then
                        t3 = CDec(DataGridView1.Rows(h).Cells(5).Value.ToString)
                        sha3 = dt11a2.Rows(0).Item(0).ToString.Trim & sherh2
                    End If
                Else
                    If t1m = 0 Then
                        t1m = CDec(DataGridView1.Rows(h).Cells(6).Value.ToString)
                        sha4 = dt11a2.Rows(0).Item(0).ToString.Trim & sherh2
                    ElseIf t2m = 0 Then
                        t2m = CDec(DataGridView1.Rows(h).Cells(6).Value.ToString)
                        sha5 = dt11a2.Rows(0).Item(0).ToString.Trim & sherh2
                    ElseIf t3m = 0 Then
                        t3m = CDec(DataGridView1.Rows(h).Cells(6).Value.ToString)
                        sha6 = dt11a2.Rows(0).Item(0).ToString.Trim & sherh2
                    End If
                End If
            Next
            MabHorofi = "" : tahod = "" : ee5 = "" : ee2 = ""

            ' The chosen amount passes through TextBoxX2 as text, and the digit slicing below
            ' works on that string form.
            TextBoxX2.Text = TedadRadif
            ' Amounts longer than three digits are split into the last three digits and the rest,
            ' with zeros put back in place of those three digits. For example, 1250500 gives
            ' Adad("1250000") and Three("500"), joined by the conjunction. When Three returns
            ' blank for the last three digits, only the Adad part and the currency word are used.
            If Len(Trim(TextBoxX2.Text)) > 3 Then
                If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                    MabHorofi = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
                Else
                    MabHorofi = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"
                End If
            Else
                ' Amounts of up to three digits are spelled by Three alone, after the text is
                ' converted to an Int32.
                MabHorofi = Three(CType(Trim(Val(TextBoxX2.Text)), Int32)) & " ریال"
            End If

            ' When alaghe is True, the payee wording is used, with the name from the cheque
            ' details and the cheque number p. When it is False, the petty-cash wording is used,
            ' and its name comes from the name_hv row found by the third pass.
            If alaghe = True Then
                tahod = Trim("  گواهی گیرنده وجه: اینجانب " & Trim(dt10r.Rows(0).Item(0).ToString) & " گواهی مینمایم مبلغ بحروف " & Trim(MabHorofi) & " بموجب چک شماره " & p & " بابت کالا / خدمات مشروحه بالا دریافت نموده ام")
            Else
                tahod = Trim("  گواهی تنخواه گردان : اینجانب " & Trim(dt10r.Rows(0).Item(0).ToString) & " گواهی مینمایم مبلغ بحروف " & Trim(MabHorofi) & " بابت کالا / خدمات مشروحه بالا هزینه نموده ام")

            End If
            ' The report is filled and shown once a payment or petty-cash line was found.
            If alaghe = True OrElse dt10r.Rows.Count > 0 Then
                Dim repr As New Sanade_hazinehDeh3


                ' Opens the shared connection if it is closed; this method does not close it
                ' again. Open errors are ignored, and so are the header Fill errors below, which
                ' leave the header empty in the report; a failure to load the voucher rows ends
                ' the method with a message.
                Try
                    If con.State = ConnectionState.Closed Then con.Open()

                Catch ex As Exception

                End Try
                Dim cmB As SqlClient.SqlDataAdapter
                dsS = New DataSetSanad
                ' When NoeMali is not 3, the dehyari header table is filled from the shercat row
                ' for id_shercat on con_Sys, with literal code and flag values in the columns the
                ' report reads. Otherwise the table gets the dehyari row that matches the current
                ' five codes on con.
                If NoeMali <> 3 Then
                    cmB = New SqlClient.SqlDataAdapter("select '0         ' as   code_a,  '0         ' as code_sh, '0         ' as  code_b, '0         ' as  code_da, '0         ' as  code_dy,'' as  name_dy, '' as code_posty, '' as tel, '' as fax,'' as  adress, arm,cast('1' as bit) as   codeing_p,cast('1' as bit) as   sabt,'1' as   ShowArm, '0' as  Daraje from  shercat  where   id=@id_shercat  ", con_Sys)
                    cmB.SelectCommand.Parameters.AddWithValue("@id_shercat", CStr(id_shercat))

                    Dim dt22 As New DataTable
                    Try
                        cmB.Fill(dsS.Tables("dehyari"))

                    Catch

                    End Try
                Else
                    Dim cmA2 As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
                    cmA2.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
                    cmA2.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                    cmA2.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
                    cmA2.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
                    cmA2.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
                    Dim dt2320 As New DataTable
                    Try
                        cmA2.Fill(dsS.Tables("dehyari"))

                    Catch

                    End Try

                End If
                ' The sanad_kol rows of this voucher and salmali fill the report's detail table.
                ' The selection formula set further down narrows them again, including to the
                ' selected r values.
                Dim cmA As New SqlClient.SqlDataAdapter(" select  * from  sanad_kol  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
                cmA.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
                cmA.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
                cmA.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
                cmA.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                cmA.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
                cmA.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
                cmA.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
                Dim dt23 As New DataTable
                Try
                    cmA.Fill(dsS.Tables("sanad_kol"))

                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    repr.Close()
                    repr.Dispose()
                    Exit Sub
                End Try
                ' rep_set.seting is called with chap_samat True, and the flag is reset to False
                ' right after, so it is set only for the duration of that call.
                repr.SetDataSource(dsS)
                chap_samat = True : rep_set.seting(repr) : chap_samat = False


                ' h1 to h6 pair with m1 to m6 as the label and amount of the three debit and three
                ' credit slots. jm1 and jm2 take the trimmed texts of TextBox5 and TextBox4.
                repr.SetParameterValue("name_shahrdari", set_data.name_shercat)
                repr.SetParameterValue("tahod", tahod)
                repr.SetParameterValue("MabHorofi", MabHorofi)
                repr.SetParameterValue("ShomareChek", p.ToString.Trim)
                repr.SetParameterValue("Darvagh", shBanksh)
                repr.SetParameterValue("ChapDarvaghSanadHazine", ChapDarvaghSanadHazine)
                repr.SetParameterValue("namef", name_sh)
                repr.SetParameterValue("nameb", name_b)
                repr.SetParameterValue("h1", sha1)
                repr.SetParameterValue("h2", sha2)
                repr.SetParameterValue("h3", sha3)
                repr.SetParameterValue("h4", sha4)
                repr.SetParameterValue("h5", sha5)
                repr.SetParameterValue("h6", sha6)
                ' adres receives ShrahBaankS, which is empty when the line came from the
                ' petty-cash pass.
                repr.SetParameterValue("adres", ShrahBaankS)

                repr.SetParameterValue("m1", t1)
                repr.SetParameterValue("m2", t2)
                repr.SetParameterValue("m3", t3)
                repr.SetParameterValue("m4", t1m)
                repr.SetParameterValue("m5", t2m)
                repr.SetParameterValue("m6", t3m)
                repr.SetParameterValue("jm1", Trim(TextBox5.Text))
                repr.SetParameterValue("jm2", Trim(TextBox4.Text))

                ' shhesab takes sh1 before sh1 is reused for the first attachment description
                ' below, so this call has to stay ahead of that block.
                repr.SetParameterValue("shhesab", sh1)
                Dim dt_Sharh As New DataTable

                ' Up to eight attachment descriptions for the voucher, ordered by r, fill the
                ' parameters p1 to p8. Any further rows are not shown.
                dt_Sharh = objDbfunctions.FunQry(" select  Sharh  from sanadmadarekpayvast where code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by r ", DataType.DataTable)
                Dim r As Integer = 0

                ' When there is at least one description, the unused positions show a dotted line.
                ' For example, three rows give p1 to p3 from the rows and p4 to p8 dotted. When
                ' there are none, all eight parameters are blank.
                If dt_Sharh.Rows.Count > 0 Then
                    sh1 = ".................."
                    sh2 = ".................."
                    sh3 = ".................."
                    sh4 = ".................."
                    sh5 = ".................."
                    sh6 = ".................."
                    sh7 = ".................."
                    sh8 = ".................."

                    If dt_Sharh.Rows.Count >= 8 Then sh8 = dt_Sharh.Rows(7).Item(0).ToString.Trim
                    If dt_Sharh.Rows.Count >= 7 Then sh7 = dt_Sharh.Rows(6).Item(0).ToString.Trim
                    If dt_Sharh.Rows.Count >= 6 Then sh6 = dt_Sharh.Rows(5).Item(0).ToString.Trim
                    If dt_Sharh.Rows.Count >= 5 Then sh5 = dt_Sharh.Rows(4).Item(0).ToString.Trim
                    If dt_Sharh.Rows.Count >= 4 Then sh4 = dt_Sharh.Rows(3).Item(0).ToString.Trim
                    If dt_Sharh.Rows.Count >= 3 Then sh3 = dt_Sharh.Rows(2).Item(0).ToString.Trim
                    If dt_Sharh.Rows.Count >= 2 Then sh2 = dt_Sharh.Rows(1).Item(0).ToString.Trim
                    If dt_Sharh.Rows.Count >= 1 Then sh1 = dt_Sharh.Rows(0).Item(0).ToString.Trim
                    repr.SetParameterValue("p1", sh1)

                    repr.SetParameterValue("p2", sh2)
                    repr.SetParameterValue("p3", sh3)
                    repr.SetParameterValue("p4", sh4)
                    repr.SetParameterValue("p5", sh5)
                    repr.SetParameterValue("p6", sh6)
                    repr.SetParameterValue("p7", sh7)
                    repr.SetParameterValue("p8", sh8)
                Else
                    repr.SetParameterValue("p1", "")
                    repr.SetParameterValue("p2", "")
                    repr.SetParameterValue("p3", "")
                    repr.SetParameterValue("p4", "")
                    repr.SetParameterValue("p5", "")
                    repr.SetParameterValue("p6", "")
                    repr.SetParameterValue("p7", "")
                    repr.SetParameterValue("p8", "")

                End If
                Dim format As String = ""

                ' The r values of rows with column 19 set are collected as text. For example, r
                ' values 3 and 5 give "3,5,", which becomes " and {sanad_kol.r} in [3,5]", a
                ' Crystal array test appended to the selection formula. With no selected row, the
                ' formula is not restricted by r.
                For h = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(h).Cells(19).Value = True Then
                        format = format & DataGridView1.Rows(h).Cells(18).Value.ToString & ","
                    End If
                Next

                If format <> "" Then

                    If format.Last = "," Then
                        format = format.Trim.Substring(0, format.Length - 1)
                    End If
                    format = "[" & format
                    format = format & "]"
                    format = "  and {sanad_kol.r} in " & format
                End If
                ' The selection formula is keyed on set_data.code_a and the other set_data codes
                ' rather than on the code fields used by the queries above, and also on id_salmali
                ' and the voucher number.
                repr.RecordSelectionFormula = "{sanad_kol.salmali}=" & Trim(id_salmali) & " and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(set_data.code_a) & "' and {sanad_kol.code_sh}='" & Trim(set_data.code_sh) & "' and {sanad_kol.code_b}='" & Trim(set_data.code_b) & "' and {sanad_kol.code_da}='" & Trim(set_data.code_da) & "' and {sanad_kol.code_dy}='" & Trim(set_data.code_dy) & "'" & format
                Form_gozaresh.CrystalReportViewer1.ReportSource = repr
                ' PrintToPrinter(1, True, 1, 100000) prints one collated copy of pages 1 to
                ' 100000. The report is then closed and disposed without being shown.
                If ChapMostagim = True Then
                    repr.PrintToPrinter(1, True, 1, 100000)
                    repr.Close()
                    repr.Dispose()

                Else
                    ' ShowDialog blocks until the viewer form closes. ReportSource is cleared
                    ' before Close and Dispose so that the viewer is not left holding the disposed
                    ' report.
                    Form_gozaresh.ShowDialog()
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                    repr.Close()
                    repr.Dispose()
                End If
            End If
        End If

    End Sub

End Class
