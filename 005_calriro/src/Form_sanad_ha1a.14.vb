' Builds a Crystal expense-voucher report for the voucher number in TextBox1 from the rows of
' DataGridView1, then prints it or shows it in a preview form. SanadHazine7Deh first picks up to
' three payment rows into numbered slots through up to three passes over the grid. Each slot holds
' a cheque number, an amount, a payee, an address and a linked account name. It then lists up to
' ten account lines for each of two amount columns, spells the slot amounts in words with Adad and
' Three, and fills the report parameters and the record filter. SqlLiteralText escapes quotes for
' the account-name query after b1. Option Compare Text makes every string = and <> test in the
' file case-insensitive.
Option Compare Text

Imports System.Data.Odbc
Imports CrystalDecisions.CrystalReports.Engine

Imports DevComponents.DotNetBar.Controls
Imports calriro.Fensaro_hoghogh_jobs_v
Imports Janus.Windows.GridEX

Partial Public Class Form_sanad_ha1a
    Inherits Form


    ''' <summary>
    ''' Needs CheckBox2 ticked. ChapMostagim True sends the report straight to the printer, and
    ''' False shows it in Form_gozaresh. Grid columns read are 4 (the name in the petty-cash pass),
    ''' 5 and 6 (the two amount columns), 7 (cheque number), 8 to 11 and 14 to 16 (account codes),
    ''' 13 and 19 (tick flags) and 18 (the row key r).
    ''' </summary>
    Private Sub SanadHazine7Deh(ByVal ChapMostagim As Boolean)


        ' These hold the amounts of slots 1, 2 and 3. jam2 must end above zero for anything to
        ' print, and each of the three that is positive is spelled out in words near the end.
        Dim jam2 As Decimal
        Dim jam2_1 As Decimal
        Dim jam2_2 As Decimal
        ' shart is a scratch Boolean reused for every test below. Here it holds whether the
        ' voucher is registered, as shown by CheckBox2.
        Dim shart As Boolean = CheckBox2.Checked


        ' With the box unticked the method shows an error naming the voucher number and returns
        ' before touching the grid or the database.
        If shart = False Then

            Call Pmsgbox.ShowMessage(PmsgIcon.Error, "سند شماره " + TextBox1.Text + " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If

        ' Rtotal picks the row filter for all later passes. It is 0 when no row has column 19
        ' ticked, so every row is a candidate, and 1 as soon as one row is ticked, so only ticked
        ' rows count. Example: rows ticked false, true, false give Rtotal 1, and the loop stops at
        ' the second row.
        Dim Rtotal As Integer = 0
        Dim i As Integer
        For i = 0 To DataGridView1.RowCount - 1

            shart = (DataGridView1.Rows(i).Cells(19).Value = True)
            If shart Then
                Rtotal = 1
                Exit For
            End If
        Next

        ' This is the address of each slot's payee, with the phone appended when it is known. Only
        ' vagh_bank, for slot 1, reaches the report.
        Dim vagh_bank As String = "", vagh_bank2 As String = "", vagh_bank3 As String = ""

        ' Set True once any row fills a slot in the passes below. It decides the certificate
        ' wording.
        Dim Flage_Qbank As Boolean = False
        ' Dt ends up holding the result of the last matched row. After the first two passes that
        ' is a payee record (name, phone, address), and after the petty-cash pass it is a
        ' linked-account name. It stays empty when no row matched, and that stops printing at b1.
        Dim Dt As New DataTable
        Dim Dt2 As New DataTable

        ' These are per-slot values. name_b* are linked-account names, name_m* payee names and
        ' shomare_* cheque numbers, and the suffixes none, 2 and 3 mean slots 1, 2 and 3.
        Dim name_b As String = ""
        Dim name_m As String = ""
        Dim name_m2 As String = ""
        Dim shomare_Chek As String = ""


        Dim shomare_Chek2 As String = ""
        Dim name_m3 As String = ""
        Dim name_b2 As String = ""
        Dim name_b3 As String = ""
        Dim shomare_chek3 As String = ""
        ' slot counts the rows matched in the current pass, from 1 to 3, and reaching 3 ends the
        ' pass.
        Dim slot As Integer = 0

        ' I9 and the loop variable i9 are one variable, since VB names ignore case.
        Dim I9 As Integer

        ' An empty grid skips both cheque passes. Flage_Qbank stays False, so control falls into
        ' the petty-cash pass, which also finds nothing.
        If DataGridView1.Rows.Count > 0 Then
            ' First pass: it takes rows with a positive column-6 amount that pass TestShartBankR
            ' and have column 13 ticked. Each If on Rtotal below runs for the whole loop or not at
            ' all, since Rtotal does not change inside it.
            For i9 = 0 To DataGridView1.Rows.Count - 1
                If Rtotal = 0 Then
                    ' A blank (DBNull) column 13 is written back into the grid as False before the
                    ' test, so the later comparison with True sees a Boolean.
                    If IsDBNull(DataGridView1.Rows(i9).Cells(13).Value) Then
                        DataGridView1.Rows(i9).Cells(13).Value = False
                    End If

                    ' VB And evaluates every operand, so TestShartBankR(i9) is called for every
                    ' row even when the amount is not positive. CDec needs column 6 to hold text
                    ' it can read as a number.
                    shart = CDec(DataGridView1.Rows(i9).Cells(6).Value.ToString) > 0 And TestShartBankR(i9) = True And DataGridView1.Rows(i9).Cells(13).Value = True
                    If shart Then
                        slot += 1

                        ' Looks up the linked-account name (name_hv) by the row's codes in columns
                        ' 8 to 11, 16, 14 and 15, plus the company codes in set_data. Val turns
                        ' each cell into a number, so an empty or non-numeric cell gives 0. When
                        ' no row is found, that slot's name_b is left unchanged.
                        Dt2 = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.Rows(i9).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i9).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i9).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i9).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i9).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i9).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i9).Cells(15).Value.ToString) & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If Dt2.Rows.Count > 0 Then
                            If slot = 1 Then
                                name_b = Trim(Dt2.Rows(0)(0).ToString)
                            End If
                            If slot = 2 Then
                                name_b2 = Trim(Dt2.Rows(0)(0).ToString)
                            End If
                            If slot = 3 Then
                                name_b3 = Trim(Dt2.Rows(0)(0).ToString)
                            End If
                        End If

                        ' Fetches the payee record by the row key in column 18 and the voucher
                        ' number. Its columns come back as name, phone and address, the same order
                        ' as the placeholder row below.
                        Dt = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & set_data.id_salmali & " and r=" & Val(DataGridView1.Rows(i9).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If Dt.Rows.Count < 1 Then
                            ' Adds a placeholder row with empty name, phone and address,
                            ' so the Dt.Rows(0) reads below do not fail when the row has no payee
                            ' record.
                            Dt.Rows.Add("", DBNull.Value, "")
                        End If
                        If slot = 1 Then
                            ' The cheque number is kept as text: a cell "00123" gives "00123",
                            ' and an empty cell gives "".
                            shomare_Chek = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                            ' Val reads the amount as a Double and stops at the first character it
                            ' can't parse, so "1,250" gives 1. The result is then stored as a
                            ' Decimal.
                            jam2 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))

                            ' A blank phone leaves the address on its own; otherwise the phone is
                            ' appended. Example: address A with phone 123 gives "A - تلفن : 123".
                            If Trim(Dt.Rows(0)(1).ToString) = "" Then
                                vagh_bank = Trim(Dt.Rows(0)(2).ToString)
                            Else
                                vagh_bank = Trim(Dt.Rows(0)(2).ToString) & " - تلفن : " & Trim(Dt.Rows(0)(1).ToString)
                            End If
                            name_m = Trim(Dt.Rows(0)(0).ToString)
                        End If
                        If slot = 2 Then
                            shomare_Chek2 = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                            jam2_1 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))

                            If Trim(Dt.Rows(0)(1).ToString) = "" Then
                                vagh_bank2 = Trim(Dt.Rows(0)(2).ToString)
                            Else
                                vagh_bank2 = Trim(Dt.Rows(0)(2).ToString) & " - تلفن : " & Trim(Dt.Rows(0)(1).ToString)
                            End If
                            name_m2 = Trim(Dt.Rows(0)(0).ToString)

                        End If

                        If slot = 3 Then
                            shomare_chek3 = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                            jam2_2 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))

                            If Trim(Dt.Rows(0)(1).ToString) = "" Then
                                vagh_bank3 = Trim(Dt.Rows(0)(2).ToString)
                            Else
                                vagh_bank3 = Trim(Dt.Rows(0)(2).ToString) & " - تلفن : " & Trim(Dt.Rows(0)(1).ToString)
                            End If
                            name_m3 = Trim(Dt.Rows(0)(0).ToString)

                        End If

                        ' This is set on every matched row. It selects the cheque certificate
                        ' wording and skips the petty-cash pass.
                        Flage_Qbank = True


                        ' The third match resets slot and jumps to bb, skipping any later rows, so
                        ' a fourth matching row has no slot to fill.
                        If slot = 3 Then

                            slot = 0
                            GoTo bb

                        End If


                    End If
                End If


                ' This is the same selection for Rtotal 1, except that the row must also be ticked
                ' in column 19. The lookups and the slot filling repeat the branch above
                ' unchanged.
                If Rtotal = 1 Then
                    If IsDBNull(DataGridView1.Rows(i9).Cells(13).Value) Then DataGridView1.Rows(i9).Cells(13).Value = False
                    shart = DataGridView1.Rows(i9).Cells(19).Value = True And CDec(DataGridView1.Rows(i9).Cells(6).Value.ToString) > 0 And TestShartBankR(i9) = True And DataGridView1.Rows(i9).Cells(13).Value = True
                    If shart Then
                        slot += 1

                        Dt2 = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.Rows(i9).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i9).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i9).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i9).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i9).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i9).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i9).Cells(15).Value.ToString) & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If Dt2.Rows.Count > 0 Then
                            If slot = 1 Then
                                name_b = Trim(Dt2.Rows(0)(0).ToString)
                            End If
                            If slot = 2 Then
                                name_b2 = Trim(Dt2.Rows(0)(0).ToString)
                            End If
                            If slot = 3 Then
                                name_b3 = Trim(Dt2.Rows(0)(0).ToString)
                            End If
                        End If

                        Dt = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & set_data.id_salmali & " and r=" & Val(DataGridView1.Rows(i9).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If Dt.Rows.Count < 1 Then
                            Dt.Rows.Add("", DBNull.Value, "")
                        End If
                        If slot = 1 Then
                            shomare_Chek = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                            jam2 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))

                            If Trim(Dt.Rows(0)(1).ToString) = "" Then
                                vagh_bank = Trim(Dt.Rows(0)(2).ToString)
                            Else
                                vagh_bank = Trim(Dt.Rows(0)(2).ToString) & " - تلفن : " & Trim(Dt.Rows(0)(1).ToString)
                            End If
                            name_m = Trim(Dt.Rows(0)(0).ToString)
                        End If
                        If slot = 2 Then
                            shomare_Chek2 = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                            jam2_1 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))

                            If Trim(Dt.Rows(0)(1).ToString) = "" Then
                                vagh_bank2 = Trim(Dt.Rows(0)(2).ToString)
                            Else
                                vagh_bank2 = Trim(Dt.Rows(0)(2).ToString) & " - تلفن : " & Trim(Dt.Rows(0)(1).ToString)
                            End If
                            name_m2 = Trim(Dt.Rows(0)(0).ToString)

                        End If

                        If slot = 3 Then
                            shomare_chek3 = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                            jam2_2 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))

                            If Trim(Dt.Rows(0)(1).ToString) = "" Then
                                vagh_bank3 = Trim(Dt.Rows(0)(2).ToString)
                            Else
                                vagh_bank3 = Trim(Dt.Rows(0)(2).ToString) & " - تلفن : " & Trim(Dt.Rows(0)(1).ToString)
                            End If
                            name_m3 = Trim(Dt.Rows(0)(0).ToString)

                        End If

                        Flage_Qbank = True


                        If slot = 3 Then

                            slot = 0
                            GoTo bb

                        End If


                    End If
                End If


            Next

bb:
            ' The pass below restarts slot at 0, so slots 1 to 3 (cheque numbers, amounts and names)
            ' are filled again from the first row it matches. Its test is wider: TestShartBankR,
            ' TestShartTankhah or TestShartPhishPardakht, with no column 13 condition.
            slot = 0

            For i9 = 0 To DataGridView1.Rows.Count - 1
                If Rtotal = 0 Then
                    If IsDBNull(DataGridView1.Rows(i9).Cells(13).Value) Then
                        DataGridView1.Rows(i9).Cells(13).Value = False
                    End If
                    ' Every row the first pass accepted also passes this test, so this pass
                    ' matches at least as many rows. It rewrites each filled slot's cheque number,
                    ' amount, payee and address from its own first three matches, while name_b*
                    ' are rewritten only when the account lookup returns a row. Example: rows 2
                    ' and 5 pass the first test and row 1 passes only TestShartTankhah. Slot 1
                    ' then ends as row 1, slot 2 as row 2 and slot 3 as row 5.
                    shart = CDec(DataGridView1.Rows(i9).Cells(6).Value.ToString) > 0 And (TestShartBankR(i9) = True Or TestShartTankhah(i9) = True Or TestShartPhishPardakht(i9) = True)
                    If shart Then
                        slot += 1

                        Dt2 = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.Rows(i9).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i9).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i9).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i9).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i9).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i9).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i9).Cells(15).Value.ToString) & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If Dt2.Rows.Count > 0 Then
                            If slot = 1 Then
                                name_b = Trim(Dt2.Rows(0)(0).ToString)
                            End If
                            If slot = 2 Then
                                name_b2 = Trim(Dt2.Rows(0)(0).ToString)
                            End If
                            If slot = 3 Then
                                name_b3 = Trim(Dt2.Rows(0)(0).ToString)
                            End If
                        End If

                        Dt = objDbfunctions.FunQry("SELECT  vagh name_m ,Telephone,Adres from moshakashat_chek_k where salmali=" & set_data.id_salmali & " and r=" & Val(DataGridView1.Rows(i9).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If Dt.Rows.Count < 1 Then
                            Dt.Rows.Add("", DBNull.Value, "")
                        End If
                        If slot = 1 Then
                            shomare_Chek = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                            jam2 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))

                            If Trim(Dt.Rows(0)(1).ToString) = "" Then
                                vagh_bank = Trim(Dt.Rows(0)(2).ToString)
                            Else
                                vagh_bank = Trim(Dt.Rows(0)(2).ToString) & " - تلفن : " & Trim(Dt.Rows(0)(1).ToString)
                            End If
                            name_m = Trim(Dt.Rows(0)(0).ToString)
                        End If
                        If slot = 2 Then
                            shomare_Chek2 = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                            jam2_1 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))

                            If Trim(Dt.Rows(0)(1).ToString) = "" Then
                                vagh_bank2 = Trim(Dt.Rows(0)(2).ToString)
                            Else
                                vagh_bank2 = Trim(Dt.Rows(0)(2).ToString) & " - تلفن : " & Trim(Dt.Rows(0)(1).ToString)
                            End If
                            name_m2 = Trim(Dt.Rows(0)(0).ToString)

                        End If

                        If slot = 3 Then
                            shomare_chek3 = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                            jam2_2 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))

                            If Trim(Dt.Rows(0)(1).ToString) = "" Then
                                vagh_bank3 = Trim(Dt.Rows(0)(2).ToString)
                            Else
                                vagh_bank3 = Trim(Dt.Rows(0)(2).ToString) & " - تلفن : " & Trim(Dt.Rows(0)(1).ToString)
                            End If
                            name_m3 = Trim(Dt.Rows(0)(0).ToString)

                        End If

                        Flage_Qbank = True

                        ' Unlike the first pass, a third match leaves with Exit For. Control then
                        ' continues to the Flage_Qbank check below.
                        If slot = 3 Then

                            slot = 0
                            Exit For

                        End If

                    End If
                End If


                ' With Rtotal 1, column 13 is neither repaired nor tested here. Only the column 19
                ' tick, a positive amount and one of the three tests count.
                If Rtotal = 1 Then
                    shart = DataGridView1.Rows(i9).Cells(19).Value = True And CDec(DataGridView1.Rows(i9).Cells(6).Value.ToString) > 0 And (TestShartBankR(i9) = True Or TestShartTankhah(i9) = True Or TestShartPhishPardakht(i9) = True)
                    If shart Then
                        slot += 1

                        Dt2 = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.Rows(i9).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i9).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i9).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i9).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i9).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i9).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i9).Cells(15).Value.ToString) & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If Dt2.Rows.Count > 0 Then
                            If slot = 1 Then
                                name_b = Trim(Dt2.Rows(0)(0).ToString)
                            End If
                            If slot = 2 Then
                                name_b2 = Trim(Dt2.Rows(0)(0).ToString)
                            End If
                            If slot = 3 Then
                                name_b3 = Trim(Dt2.Rows(0)(0).ToString)
                            End If
                        End If

                        Dt = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & set_data.id_salmali & " and r=" & Val(DataGridView1.Rows(i9).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If Dt.Rows.Count < 1 Then
                            Dt.Rows.Add("", DBNull.Value, "")
                        End If
                        If slot = 1 Then
                            shomare_Chek = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                            jam2 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))

                            If Trim(Dt.Rows(0)(1).ToString) = "" Then
                                vagh_bank = Trim(Dt.Rows(0)(2).ToString)
                            Else
                                vagh_bank = Trim(Dt.Rows(0)(2).ToString) & " - تلفن : " & Trim(Dt.Rows(0)(1).ToString)
                            End If
                            name_m = Trim(Dt.Rows(0)(0).ToString)
                        End If
                        If slot = 2 Then
                            shomare_Chek2 = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                            jam2_1 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))

                            If Trim(Dt.Rows(0)(1).ToString) = "" Then
                                vagh_bank2 = Trim(Dt.Rows(0)(2).ToString)
                            Else
                                vagh_bank2 = Trim(Dt.Rows(0)(2).ToString) & " - تلفن : " & Trim(Dt.Rows(0)(1).ToString)
                            End If
                            name_m2 = Trim(Dt.Rows(0)(0).ToString)

                        End If

                        If slot = 3 Then
                            shomare_chek3 = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                            jam2_2 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))

                            If Trim(Dt.Rows(0)(1).ToString) = "" Then
                                vagh_bank3 = Trim(Dt.Rows(0)(2).ToString)
                            Else
                                vagh_bank3 = Trim(Dt.Rows(0)(2).ToString) & " - تلفن : " & Trim(Dt.Rows(0)(1).ToString)
                            End If
                            name_m3 = Trim(Dt.Rows(0)(0).ToString)

                        End If

                        Flage_Qbank = True

                        If slot = 3 Then

                            slot = 0
                            Exit For

                        End If

                    End If
                End If

            Next


        End If

        ' Petty-cash pass: it runs only when neither earlier pass matched any row. It selects rows
        ' by TestTankhah, a different function from TestShartTankhah above, and takes the payee
        ' name from column 4 instead of from a database record. Flage_Qbank stays False, so the
        ' petty-cash wording is used.
        If Flage_Qbank = False Then
            If DataGridView1.Rows.Count > 0 Then
                ' slot restarts at 0 for this pass. All slot values are still empty here, because
                ' no earlier pass matched a row.
                slot = 0

                For i9 = 0 To DataGridView1.Rows.Count - 1
                    If Rtotal = 0 Then
                        If IsDBNull(DataGridView1.Rows(i9).Cells(13).Value) Then
                            DataGridView1.Rows(i9).Cells(13).Value = False
                        End If
                        shart = TestTankhah(i9) = True
                        If shart Then

                            ' Dt is reused for the linked-account name here. After this pass,
                            ' Dt.Rows(0)(0) is the name_hv of the last matched row, and the
                            ' petty-cash certificate prints it. If that last row finds no account,
                            ' Dt is empty and printing stops at b1.
                            Dt = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.Rows(i9).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i9).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i9).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i9).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i9).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i9).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i9).Cells(15).Value.ToString) & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                            slot = slot + 1


                            If slot = 1 Then
                                shomare_Chek = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                                jam2 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))
                                ' Column 4 supplies the name directly. No payee record or address
                                ' is fetched in this pass, so vagh_bank and name_b* stay empty.
                                name_m = Trim(DataGridView1.Rows(i9).Cells(4).Value.ToString)
                            End If

                            If slot = 2 Then
                                shomare_Chek2 = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                                jam2_1 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))
                                name_m2 = Trim(DataGridView1.Rows(i9).Cells(4).Value.ToString)
                            End If

                            If slot = 3 Then
                                shomare_chek3 = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                                jam2_2 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))
                                name_m3 = Trim(DataGridView1.Rows(i9).Cells(4).Value.ToString)
                            End If
                            Flage_Qbank = False

                            ' A third match jumps to b1 and ignores the later rows.
                            If slot = 3 Then

                                slot = 0
                                GoTo b1

                            End If

                        End If
                    End If


                    If Rtotal = 1 Then

                        ' With Rtotal 1, only rows ticked in column 19 that also pass TestTankhah
                        ' are taken.
                        shart = DataGridView1.Rows(i9).Cells(19).Value = True And TestTankhah(i9) = True
                        If shart Then

                            Dt = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.Rows(i9).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i9).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i9).Cells(10).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i9).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i9).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i9).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i9).Cells(15).Value.ToString) & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                            slot = slot + 1


                            If slot = 1 Then
                                shomare_Chek = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                                jam2 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))
                                name_m = Trim(DataGridView1.Rows(i9).Cells(4).Value.ToString)
                            End If

                            If slot = 2 Then
                                shomare_Chek2 = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                                jam2_1 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))
                                name_m2 = Trim(DataGridView1.Rows(i9).Cells(4).Value.ToString)
                            End If

                            If slot = 3 Then
                                shomare_chek3 = Trim(DataGridView1.Rows(i9).Cells(7).Value.ToString)
                                jam2_2 = (Val(DataGridView1.Rows(i9).Cells(6).Value.ToString))
                                name_m3 = Trim(DataGridView1.Rows(i9).Cells(4).Value.ToString)
                            End If
                            Flage_Qbank = False

                            If slot = 3 Then

                                slot = 0
                                GoTo b1

                            End If

                        End If

                    End If

                Next

            End If
        End If

b1:

        ' Printing needs a nonempty Dt and a positive slot 1 amount. After the cheque passes, Dt
        ' always has at least the placeholder row, so only jam2 decides. After the petty-cash
        ' pass, TestTankhah does not check the amount, so a first matched row with amount 0 gives
        ' jam2 0. In that case nothing prints and no message is shown.
        If Dt.Rows.Count > 0 And jam2 > 0 Then
            ' There are ten amount/name pairs per side, filled in grid order. Column-5 rows fill
            ' fiy1, fiy2, fiy3, fiym2, fiym3, j1, j1_2, j1_3, fiy1_2 and fiy2_2, with names fn1
            ' through fk2. Column-6 rows fill fiy1_3, fiy2_3, fiy3_3, fiym2_3, fiym3_3, j1_3_3,
            ' j1_2_3_3, j1_2_3_3_3, jm2_2 and jm2_3, with names fz1 through k5.
            Dim fiy1 As Double = 0
            Dim fiy2 As Double = 0
            Dim fiy3 As Double = 0
            Dim fiy1_3 As Double = 0
            Dim fiy2_3 As Double = 0
            Dim fiy3_3 As Double = 0
            Dim fiym2 As Double = 0
            Dim fiym3 As Double = 0
            Dim j1 As Double = 0
            Dim fiym2_3 As Double = 0
            Dim fiym3_3 As Double = 0
            Dim j1_3_3 As Double = 0
            Dim j1_2 As Double = 0
            Dim j1_3 As Double = 0
            Dim fiy1_2 As Double = 0
            Dim fiy2_2 As Double = 0
            Dim j1_2_3_3 As Double = 0
            Dim j1_2_3_3_3 As Double = 0
            Dim jm2_2 As Double = 0
            Dim jm2_3 As Double = 0

            Dim fn1 As String = ""
            Dim fn2 As String = ""
            Dim fn3 As String = ""
            Dim fz1 As String = ""
            Dim fz2 As String = ""
            Dim fz3 As String = ""
            Dim fm2 As String = ""
            Dim fm3 As String = ""
            Dim ft1 As String = ""
            Dim km2 As String = ""
            Dim km3 As String = ""
            Dim k1 As String = ""
            ' ft2, ft3, fk1, fk2 and k2 to k5 start as the text "0", the Integer 0 converted to
            ' String. An unused one therefore reaches the report as "0", where the other name
            ' slots give an empty string.
            Dim ft2 As String = 0
            Dim ft3 As String = 0
            Dim fk1 As String = 0
            Dim fk2 As String = 0
            Dim k2 As String = 0
            Dim k3 As String = 0
            Dim k4 As String = 0
            Dim k5 As String = 0

            Dt2 = New DataTable
            ' Walks every grid row, not only the selected payment rows, and looks up the account
            ' name (name_h) by the row's codes as quoted text. Dt2.Rows(0) is read without a count
            ' check, so each row's codes must match a serch_hasab row.
            For i4 As Integer = 0 To DataGridView1.Rows.Count - 1
                Dt2 = objDbfunctions.FunQry(" select name_h from serch_hasab where salmali=" & Trim(set_data.id_salmali) & " and code_g='" & SqlLiteralText(Trim(DataGridView1.Rows(i4).Cells(8).Value.ToString)) & "'and code_k='" & SqlLiteralText(Trim(DataGridView1.Rows(i4).Cells(9).Value.ToString)) & "'and code_m='" & SqlLiteralText(Trim(DataGridView1.Rows(i4).Cells(10).Value.ToString)) & "'and code_t='" & SqlLiteralText(Trim(DataGridView1.Rows(i4).Cells(11).Value.ToString)) & "' and code_t2='" & SqlLiteralText(Trim(DataGridView1.Rows(i4).Cells(16).Value.ToString)) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                ' A row goes to the column-5 side when column 5 is positive, and otherwise to the
                ' column-6 side. A slot counts as free while its amount is 0, so the first zero
                ' slot in the chain takes the row. Rows past the tenth on a side are dropped.
                If CDec(DataGridView1.Rows(i4).Cells(5).Value.ToString()) > 0 Then
                    If fiy1 = 0 Then
                        fiy1 = CDec(DataGridView1.Rows(i4).Cells(5).Value.ToString)
                        fn1 = Dt2.Rows(0)(0).ToString.Trim
                    Else
                        If fiy2 = 0 Then
                            fiy2 = CDec(DataGridView1.Rows(i4).Cells(5).Value.ToString)
                            fn2 = Dt2.Rows(0)(0).ToString.Trim
                        Else
                            If fiy3 = 0 Then
                                fiy3 = CDec(DataGridView1.Rows(i4).Cells(5).Value.ToString)
                                fn3 = Dt2.Rows(0)(0).ToString.Trim
                            Else
                                If fiym2 = 0 Then
                                    fiym2 = CDec(DataGridView1.Rows(i4).Cells(5).Value.ToString)
                                    fm2 = Dt2.Rows(0)(0).ToString.Trim
                                Else
                                    If fiym3 = 0 Then
                                        fiym3 = CDec(DataGridView1.Rows(i4).Cells(5).Value.ToString)
                                        fm3 = Dt2.Rows(0)(0).ToString.Trim
                                    Else
                                        If j1 = 0 Then
                                            j1 = CDec(DataGridView1.Rows(i4).Cells(5).Value.ToString)
                                            ft1 = Dt2.Rows(0)(0).ToString.Trim
                                        Else
                                            If j1_2 = 0 Then
                                                j1_2 = CDec(DataGridView1.Rows(i4).Cells(5).Value.ToString)
                                                ft2 = Dt2.Rows(0)(0).ToString.Trim
                                            Else
                                                If j1_3 = 0 Then
                                                    j1_3 = CDec(DataGridView1.Rows(i4).Cells(5).Value.ToString)
                                                    ft3 = Dt2.Rows(0)(0).ToString.Trim
                                                Else
                                                    If fiy1_2 = 0 Then
                                                        fiy1_2 = CDec(DataGridView1.Rows(i4).Cells(5).Value.ToString)
                                                        fk1 = Dt2.Rows(0)(0).ToString.Trim
                                                    Else
                                                        If fiy2_2 = 0 Then
                                                            fiy2_2 = CDec(DataGridView1.Rows(i4).Cells(5).Value.ToString)
                                                            fk2 = Dt2.Rows(0)(0).ToString.Trim
                                                        End If
                                                    End If

                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                Else

                    ' The column-6 amount is stored even when it is 0, and the slot then still
                    ' reads as free, so the next row overwrites its name. Example: rows with
                    ' column-6 values 0 and 700 leave fiy1_3 = 700 and fz1 set to the second row's
                    ' name.
                    If fiy1_3 = 0 Then
                        fiy1_3 = CDec(DataGridView1.Rows(i4).Cells(6).Value.ToString)
                        fz1 = Dt2.Rows(0)(0).ToString.Trim
                    Else
                        If fiy2_3 = 0 Then
                            fiy2_3 = CDec(DataGridView1.Rows(i4).Cells(6).Value.ToString)
                            fz2 = Dt2.Rows(0)(0).ToString.Trim
                        Else
                            If fiy3_3 = 0 Then
                                fiy3_3 = CDec(DataGridView1.Rows(i4).Cells(6).Value.ToString)
                                fz3 = Dt2.Rows(0)(0).ToString.Trim
                            Else
                                If fiym2_3 = 0 Then
                                    fiym2_3 = CDec(DataGridView1.Rows(i4).Cells(6).Value.ToString)
                                    km2 = Dt2.Rows(0)(0).ToString.Trim
                                Else
                                    If fiym3_3 = 0 Then
                                        fiym3_3 = CDec(DataGridView1.Rows(i4).Cells(6).Value.ToString)
                                        km3 = Dt2.Rows(0)(0).ToString.Trim
                                    Else
                                        If j1_3_3 = 0 Then
                                            j1_3_3 = CDec(DataGridView1.Rows(i4).Cells(6).Value.ToString)
                                            k1 = Dt2.Rows(0)(0).ToString.Trim
                                        Else
                                            If j1_2_3_3 = 0 Then
                                                j1_2_3_3 = CDec(DataGridView1.Rows(i4).Cells(6).Value.ToString)
                                                k2 = Dt2.Rows(0)(0).ToString.Trim
                                            Else
                                                If j1_2_3_3_3 = 0 Then
                                                    j1_2_3_3_3 = CDec(DataGridView1.Rows(i4).Cells(6).Value.ToString)
                                                    k3 = Dt2.Rows(0)(0).ToString.Trim
                                                Else
                                                    If jm2_2 = 0 Then
                                                        jm2_2 = CDec(DataGridView1.Rows(i4).Cells(6).Value.ToString)
                                                        k4 = Dt2.Rows(0)(0).ToString.Trim
                                                    Else
                                                        If jm2_3 = 0 Then
                                                            jm2_3 = CDec(DataGridView1.Rows(i4).Cells(6).Value.ToString)
                                                            k5 = Dt2.Rows(0)(0).ToString.Trim
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If


            Next


            ' TextBoxX2 serves as scratch text for spelling each amount. When this block finishes,
            ' it shows the last amount spelled: slot 3's if positive, else slot 2's if positive,
            ' else jam2.
            TextBoxX2.Text = jam2

            Dim ma_h As String = ""
            Dim ma_h2 As String = ""

            Dim ma_h3 As String = ""

            Dim ma_hf As String = ""

            ' An amount longer than three characters is split. Everything except the last three
            ' digits, padded with "000", goes to Adad, and the last three digits go to Three. The
            ' two parts are joined by " و " unless Three returns only blanks. Example: 1250500
            ' gives Adad("1250000") and Three("500").
            If Len(Trim(TextBoxX2.Text)) > 3 Then


                If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                    ma_h = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
                Else
                    ma_h = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"

                End If

            Else
                ' An amount of three digits or fewer goes to Three alone, and Val drops any
                ' non-digit tail.
                ma_h = Three(Trim(Val(TextBoxX2.Text))) & " ریال"
            End If

            ' Slots 2 and 3 are spelled the same way, but only when positive; otherwise ma_h2 and
            ' ma_h3 stay empty.
            If jam2_1 > 0 Then
                TextBoxX2.Text = jam2_1
                If Len(Trim(TextBoxX2.Text)) > 3 Then


                    If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                        ma_h2 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
                    Else
                        ma_h2 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"

                    End If

                Else
                    ma_h2 = Three(Trim(Val(TextBoxX2.Text))) & " ریال"
                End If

            End If
            If jam2_2 > 0 Then
                TextBoxX2.Text = jam2_2
                If Len(Trim(TextBoxX2.Text)) > 3 Then


                    If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                        ma_h3 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
                    Else
                        ma_h3 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"

                    End If

                Else
                    ma_h3 = Three(Trim(Val(TextBoxX2.Text))) & " ریال"
                End If

            End If

            If Flage_Qbank = True Then
                ' name_m, ma_h and shomare_Chek always describe slot 1.
                ma_hf = Trim("  گواهی گیرنده وجه: اینجانب " & Trim(name_m) & " گواهی مینمایم مبلغ بحروف " & Trim(ma_h) & " بموجب چک شماره " & shomare_Chek & " بابت کالا / خدمات مشروحه بالا دریافت نموده ام")
            Else

                ' The petty-cash wording names Dt.Rows(0)(0), the last account name looked up, and
                ' carries no cheque number.
                ma_hf = Trim("  گواهی تنخواه گردان : اینجانب " & Trim(Dt.Rows(0)(0).ToString) & " گواهی مینمایم مبلغ بحروف " & Trim(ma_h) & " بابت کالا / خدمات مشروحه بالا هزینه نموده ام")

            End If

            ' The report is built and sent once a row was matched by one of the passes above,
            ' the petty-cash fallback included.
            If Flage_Qbank = True OrElse Dt.Rows.Count > 0 Then

                ' chap_samat is True only while rep_set.seting configures the report, and it is
                ' set back to False straight after.
                Dim rpt As New Sanade_hazinehDeh7B
                chap_samat = True
                rep_set.seting(rpt)
                chap_samat = False
                rpt.SetParameterValue("name_shahrdari", set_data.name_shercat)

                ' tahod carries the certificate sentence, and MabHorofi, MabHorofi2 and MabHorofi3
                ' carry the three slot amounts in words.
                rpt.SetParameterValue("tahod", ma_hf)
                rpt.SetParameterValue("MabHorofi", ma_h)
                rpt.SetParameterValue("MabHorofi2", ma_h2)
                rpt.SetParameterValue("MabHorofi3", ma_h3)
                rpt.SetParameterValue("ChapDarvaghSanadHazine", ChapDarvaghSanadHazine)


                ' A cheque number of "0" is printed as blank.
                If shomare_Chek = "0" Then shomare_Chek = ""
                If shomare_Chek2 = "0" Then shomare_Chek2 = ""
                If shomare_chek3 = "0" Then shomare_chek3 = ""

                rpt.SetParameterValue("ShomareChek", shomare_Chek.ToString.Trim)
                rpt.SetParameterValue("ShomareChek2", shomare_Chek2.ToString.Trim)
                rpt.SetParameterValue("ShomareChek3", shomare_chek3.ToString.Trim)
                ' The Darvagh parameters get the slot payee names. Only slot 1's address goes out,
                ' as adres below.
                rpt.SetParameterValue("Darvagh", name_m)
                rpt.SetParameterValue("Darvagh2", name_m2)
                rpt.SetParameterValue("Darvagh3", name_m3)

                rpt.SetParameterValue("namef", modPublic.name_sh)
                rpt.SetParameterValue("nameb", modPublic.name_b)
                ' Each hN/mN pair is one account line. The column-5 side fills positions 1, 2, 3,
                ' 7, 8, 9, 13, 14, 15 and 16 in that order. The column-6 side fills 4, 5, 6, 10,
                ' 11, 12, 17, 18, 19 and 20. For example, the fourth column-5 row lands in h7 and
                ' m7 (fm2 and fiym2).
                rpt.SetParameterValue("h1", fn1)
                rpt.SetParameterValue("h2", fn2)
                rpt.SetParameterValue("h3", fn3)
                rpt.SetParameterValue("h4", fz1)
                rpt.SetParameterValue("h5", fz2)
                rpt.SetParameterValue("h6", fz3)
                rpt.SetParameterValue("h7", fm2)
                rpt.SetParameterValue("h8", fm3)
                rpt.SetParameterValue("h9", ft1)
                rpt.SetParameterValue("h10", km2)
                rpt.SetParameterValue("h12", k1)
                rpt.SetParameterValue("h11", km3)
                rpt.SetParameterValue("h13", ft2)
                rpt.SetParameterValue("h14", ft3)
                rpt.SetParameterValue("h15", fk1)
                rpt.SetParameterValue("h16", fk2)
                rpt.SetParameterValue("h17", k2)
                rpt.SetParameterValue("h18", k3)

                rpt.SetParameterValue("h19", k4)
                rpt.SetParameterValue("h20", k5)

                rpt.SetParameterValue("adres", vagh_bank)
                rpt.SetParameterValue("m1", fiy1)
                rpt.SetParameterValue("m2", fiy2)
                rpt.SetParameterValue("m3", fiy3)
                rpt.SetParameterValue("m4", fiy1_3)
                rpt.SetParameterValue("m5", fiy2_3)
                rpt.SetParameterValue("m6", fiy3_3)
                rpt.SetParameterValue("m7", fiym2)
                rpt.SetParameterValue("m8", fiym3)
                rpt.SetParameterValue("m9", j1)
                rpt.SetParameterValue("m10", fiym2_3)
                rpt.SetParameterValue("m11", fiym3_3)

                rpt.SetParameterValue("m12", j1_3_3)
                rpt.SetParameterValue("m13", j1_2)
                rpt.SetParameterValue("m14", j1_3)
                rpt.SetParameterValue("m15", fiy1_2)

                rpt.SetParameterValue("m16", fiy2_2)
                rpt.SetParameterValue("m17", j1_2_3_3)
                rpt.SetParameterValue("m18", j1_2_3_3_3)
                rpt.SetParameterValue("m19", jm2_2)
                rpt.SetParameterValue("m20", jm2_3)


                rpt.SetParameterValue("jm1", Trim(TextBox5.Text))
                rpt.SetParameterValue("jm2", Trim(TextBox4.Text))

                ' An account name of "0" prints blank, like the cheque numbers above.
                If name_b = "0" Then name_b = ""
                If name_b2 = "0" Then name_b2 = ""

                If name_b3 = "0" Then name_b3 = ""

                rpt.SetParameterValue("shhesab", name_b)
                rpt.SetParameterValue("shhesab2", name_b2)
                rpt.SetParameterValue("shhesab3", name_b3)

                Dim Dt4 As New DataTable

                ' Fetches the attachment descriptions (Sharh) for this voucher, sorted by r. They
                ' are joined into p1 only.
                Dt4 = objDbfunctions.FunQry(" select  Sharh  from sanadmadarekpayvast where code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by r ", ClsFunction.DataType.DataTable)
                slot = 0
                If Dt4.Rows.Count > 0 Then
                    Dim ss1 As String = ""
                    Dim ss2 As String = ""
                    Dim ss3 As String = ""
                    Dim ss4 As String = ""
                    Dim ss5 As String = ""
                    Dim ss6 As String = ""
                    Dim ss7 As String = ""
                    Dim ss8 As String = ""

                    ' Each line overwrites ss1 with a longer join, so ss1 ends as the first
                    ' min(count, 8) descriptions joined by " - ". Example: rows A, B and C give "A
                    ' - B - C", and a ninth row is ignored. ss2 to ss8 stay empty, so p2 to p8
                    ' always get empty strings.
                    If Dt4.Rows.Count >= 1 Then ss1 = Dt4.Rows(0)(0).ToString.Trim
                    If Dt4.Rows.Count >= 2 Then ss1 = Dt4.Rows(0)(0).ToString.Trim & " - " & Dt4.Rows(1)(0).ToString.Trim
                    If Dt4.Rows.Count >= 3 Then ss1 = Dt4.Rows(0)(0).ToString.Trim & " - " & Dt4.Rows(1)(0).ToString.Trim & " - " & Dt4.Rows(2)(0).ToString.Trim
                    If Dt4.Rows.Count >= 4 Then ss1 = Dt4.Rows(0)(0).ToString.Trim & " - " & Dt4.Rows(1)(0).ToString.Trim & " - " & Dt4.Rows(2)(0).ToString.Trim & " - " & Dt4.Rows(3)(0).ToString.Trim
                    If Dt4.Rows.Count >= 5 Then ss1 = Dt4.Rows(0)(0).ToString.Trim & " - " & Dt4.Rows(1)(0).ToString.Trim & " - " & Dt4.Rows(2)(0).ToString.Trim & " - " & Dt4.Rows(3)(0).ToString.Trim & " - " & Dt4.Rows(4)(0).ToString.Trim
                    If Dt4.Rows.Count >= 6 Then ss1 = Dt4.Rows(0)(0).ToString.Trim & " - " & Dt4.Rows(1)(0).ToString.Trim & " - " & Dt4.Rows(2)(0).ToString.Trim & " - " & Dt4.Rows(3)(0).ToString.Trim & " - " & Dt4.Rows(4)(0).ToString.Trim & " - " & Dt4.Rows(5)(0).ToString.Trim
                    If Dt4.Rows.Count >= 7 Then ss1 = Dt4.Rows(0)(0).ToString.Trim & " - " & Dt4.Rows(1)(0).ToString.Trim & " - " & Dt4.Rows(2)(0).ToString.Trim & " - " & Dt4.Rows(3)(0).ToString.Trim & " - " & Dt4.Rows(4)(0).ToString.Trim & " - " & Dt4.Rows(5)(0).ToString.Trim & " - " & Dt4.Rows(6)(0).ToString.Trim
                    If Dt4.Rows.Count >= 8 Then ss1 = Dt4.Rows(0)(0).ToString.Trim & " - " & Dt4.Rows(1)(0).ToString.Trim & " - " & Dt4.Rows(2)(0).ToString.Trim & " - " & Dt4.Rows(3)(0).ToString.Trim & " - " & Dt4.Rows(4)(0).ToString.Trim & " - " & Dt4.Rows(5)(0).ToString.Trim & " - " & Dt4.Rows(6)(0).ToString.Trim & " - " & Dt4.Rows(7)(0).ToString.Trim


                    rpt.SetParameterValue("p1", ss1)
                    rpt.SetParameterValue("p2", ss2)
                    rpt.SetParameterValue("p3", ss3)
                    rpt.SetParameterValue("p4", ss4)
                    rpt.SetParameterValue("p5", ss5)
                    rpt.SetParameterValue("p6", ss6)
                    rpt.SetParameterValue("p7", ss7)
                    rpt.SetParameterValue("p8", ss8)
                Else

                    rpt.SetParameterValue("p1", "")
                    rpt.SetParameterValue("p2", "")
                    rpt.SetParameterValue("p3", "")
                    rpt.SetParameterValue("p4", "")
                    rpt.SetParameterValue("p5", "")
                    rpt.SetParameterValue("p6", "")
                    rpt.SetParameterValue("p7", "")
                    rpt.SetParameterValue("p8", "")

                End If


                ' Builds a Crystal array of the r keys (column 18) of rows ticked in column 19,
                ' which limits the report to those rows. Example: ticked rows with r 12 and 15
                ' give "12,15,", then "[12,15]", then the clause "  and {sanad_kol.r} in [12,15]".
                Dim rw_chek As String = ""
                For i10 As Integer = 0 To DataGridView1.RowCount - 1

                    shart = (DataGridView1.Rows(i10).Cells(19).Value = True)
                    If shart Then
                        rw_chek = rw_chek & DataGridView1.Rows(i10).Cells(18).Value.ToString & ","
                    End If
                Next
                ' rw_chek is empty whenever Rtotal is 0, because then no row is ticked. No clause
                ' is added in that case, and every row of the voucher prints.
                shart = rw_chek <> ""
                If shart Then
                    shart = rw_chek.Last = ","
                    If shart Then
                        ' Drops the trailing comma that the loop leaves after the last key.
                        rw_chek = rw_chek.Trim.Substring(0, rw_chek.Length - 1)
                    End If


                    rw_chek = "[" & rw_chek

                    rw_chek = rw_chek & "]"
                    rw_chek = "  and {sanad_kol.r} in " & rw_chek
                End If

                ' Selects the voucher's sanad_kol rows by salmali, the voucher number (Val of
                ' TextBox1) and the five set_data codes, plus the optional row list.
                rpt.RecordSelectionFormula = "{sanad_kol.salmali}=" & Trim(set_data.id_salmali) & " and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(set_data.code_a) & "' and {sanad_kol.code_sh}='" & Trim(set_data.code_sh) & "' and {sanad_kol.code_b}='" & Trim(set_data.code_b) & "' and {sanad_kol.code_da}='" & Trim(set_data.code_da) & "' and {sanad_kol.code_dy}='" & Trim(set_data.code_dy) & "'" & rw_chek

                ' The viewer is given the report in both cases. With ChapMostagim set, the report
                ' prints one collated copy of pages 1 to 100000 without showing the form.
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                shart = ChapMostagim
                If shart Then
                    rpt.PrintToPrinter(1, True, 1, 100000)
                    rpt.Close()
                    rpt.Dispose()
                Else
                    ' ShowDialog blocks until the preview closes. The viewer's source is then
                    ' cleared before the report is closed and disposed, so the form no longer
                    ' refers to it.
                    Form_gozaresh.ShowDialog()
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                    rpt.Close()
                    rpt.Dispose()

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Doubles each single quote so text can sit inside a '...' SQL literal; for example, a'b
    ''' becomes a''b. Its callers pass Trim(...ToString) results, which are never Nothing.
    ''' </summary>
    Private Shared Function SqlLiteralText(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function


End Class
