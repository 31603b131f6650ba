' Builds and prints or previews an expense voucher report for the registered document whose number
' is in TextBox1, from the rows of DataGridView1. It works in stages. First it fills up to three
' payment slots (cheque number, amount, payee name, address text, linked account name) from
' qualifying credit rows. If no row qualifies, it falls back to petty-cash rows. Then it spreads
' every grid row into six debit and six credit account slots, converts the slot amounts to words,
' and loads the result into a Sanade_hazinehDeh3B report. When any grid row is ticked in column
' 19, every stage looks only at ticked rows and the report's record selection is narrowed to them.
Option Compare Text
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports System.Math
Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ChapMostagim chooses the output: True sends the report straight to the printer and disposes
    ''' it; False shows it modally in Form_gozaresh. Grid cells are read by fixed index throughout:
    ''' 4 name, 5 debit, 6 credit, 7 cheque number, 8–11 and 16 account codes, 14–15 group codes, 13
    ''' and 19 flags, 18 row key.
    ''' </summary>
    Private Sub SanadHazine4Deh(ByVal ChapMostagim As Boolean)
        ' Precondition: CheckBox2 must be checked, otherwise an error box naming the document
        ' number is shown and nothing else happens.
        If Not CheckBox2.Checked = True Then
            Pmsgbox.ShowMessage(1, "سند شماره " & Me.TextBox1.Text & " ثبت نشده است ", _
                                    "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            Exit Sub
        End If
        ' L becomes 1 as soon as any row has column 19 ticked; from then on only ticked rows are
        ' considered, while L = 0 means all rows are eligible.
        Dim i As Integer
        Dim L As Integer = 0
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells(19).Value = True Then
                L = 1
                Exit For
            End If
        Next
        ' Three parallel slots (suffix none/2/3) hold cheque number, payee name (Darvagh), address
        ' text (v) and linked account name (tush) for up to three payments; all start empty so
        ' unused slots reach the report as blank strings.
        Dim v1, v2, v3, Darvagh, Darvagh2, Darvagh3, ShomareChek, ShomareChek2, ShomareChek3, tush1, tush2, tush3 As String
        v1 = "" : v2 = "" : v3 = "" : Darvagh = "" : Darvagh2 = "" : Darvagh3 = "" : ShomareChek = "" : ShomareChek2 = "" : ShomareChek3 = "" : tush1 = "" : tush2 = "" : tush3 = ""
        ' fl2 records whether a bank-style payment row was found; it later picks the wording of
        ' the certificate sentence and stays False in the petty-cash fallback.
        Dim fl2 As Boolean = False
        ' Both tables start as new empty DataTables; if no branch below ever assigns dt3, its zero
        ' row count stops the report at the main guard.
        Dim tn, dt3 As New DataTable
        ' Decimal defaults are 0; mablag1 > 0 is part of the guard that allows printing at all.
        Dim mablag1, mablag2, mablag3 As Decimal
        ' CodTaf counts filled payment slots from 1 to 3 and is reset to 0 after the third slot,
        ' so at most three rows feed the slots per pass.
        Dim CodTaf As Integer = 0
        If DataGridView1.Rows.Count > 0 Then
            For i = 0 To DataGridView1.Rows.Count - 1
                If L = 0 Then
                    ' A DBNull flag in column 13 is written back into the grid as False so the
                    ' Boolean comparison that follows has a real value to test.
                    If IsDBNull(DataGridView1.Rows(i).Cells(13).Value) Then DataGridView1.Rows(i).Cells(13).Value = False
                    ' First pass: a row qualifies when its credit is positive, TestShartBankR
                    ' accepts it and column 13 is ticked. And does not short-circuit, so
                    ' TestShartBankR runs for every row, and column 6 must hold numeric text for
                    ' CDec.
                    If CDec(DataGridView1.Rows(i).Cells(6).Value.ToString) > 0 And TestShartBankR(i) = True And DataGridView1.Rows(i).Cells(13).Value = True Then

                        CodTaf += 1
                        ' Looks up the linked account name using the row's account and group
                        ' codes; Val turns non-numeric cell text into 0 rather than failing.
                        tn = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & _
                                                  "  and code_t=" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        ' The account name is stored only when the lookup returns a row; otherwise
                        ' the slot keeps whatever an earlier pass left in it.
                        If tn.Rows.Count > 0 Then
                            If CodTaf = 1 Then tush1 = Trim(tn.Rows(0)(0).ToString)

                            If CodTaf = 2 Then tush2 = Trim(tn.Rows(0)(0).ToString)


                            If CodTaf = 3 Then tush3 = Trim(tn.Rows(0)(0).ToString)

                        End If
                        ' Reads the payee name, phone and address for this row (key from column
                        ' 18) under the current document number.
                        dt3 = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt3.Rows.Count < 1 Then
                            ' With no matching record, a placeholder row ("", null, "") is added
                            ' so the Rows(0) reads below still work, leaving name and address
                            ' blank.
                            dt3.Rows.Add("", DBNull.Value, "")
                        End If


                        ' The slot is chosen by CodTaf: the first qualifying row fills slot 1, the
                        ' second slot 2, the third slot 3.
                        If CodTaf = 1 Then
                            ShomareChek = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                            mablag1 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                            ' A blank phone gives the address alone; otherwise the phone is
                            ' appended, e.g. address "A" and phone "123" give "A - تلفن : 123".
                            If Trim(dt3.Rows(0)(1).ToString) = "" Then
                                v1 = Trim(dt3.Rows(0)(2).ToString)
                            Else
                                v1 = Trim(dt3.Rows(0)(2).ToString) & " - تلفن : " & Trim(dt3.Rows(0)(1).ToString)
                            End If
                            Darvagh = Trim(dt3.Rows(0)(0).ToString)
                        End If

                        If CodTaf = 2 Then
                            ShomareChek2 = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                            mablag2 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                            If Trim(dt3.Rows(0)(1).ToString) = "" Then
                                v2 = Trim(dt3.Rows(0)(2).ToString)
                            Else
                                v2 = Trim(dt3.Rows(0)(2).ToString) & " - تلفن : " & Trim(dt3.Rows(0)(1).ToString)
                            End If
                            Darvagh2 = Trim(dt3.Rows(0)(0).ToString)
                        End If

                        If CodTaf = 3 Then
                            ShomareChek3 = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                            mablag3 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                            If Trim(dt3.Rows(0)(1).ToString) = "" Then
                                v3 = Trim(dt3.Rows(0)(2).ToString)
                            Else
                                v3 = Trim(dt3.Rows(0)(2).ToString) & " - تلفن : " & Trim(dt3.Rows(0)(1).ToString)
                            End If
                            Darvagh3 = Trim(dt3.Rows(0)(0).ToString)
                        End If
                        fl2 = True
                        ' After the third slot is filled, the counter is reset and the pass stops,
                        ' so later rows are ignored.
                        If CodTaf = 3 Then CodTaf = 0 : Exit For
                    End If
                End If
                ' Same procedure as above, but a row must also be ticked in column 19.
                If L = 1 Then
                    If IsDBNull(DataGridView1.Rows(i).Cells(13).Value) Then DataGridView1.Rows(i).Cells(13).Value = False
                    If DataGridView1.Rows(i).Cells(19).Value = True And CDec(DataGridView1.Rows(i).Cells(6).Value.ToString) > 0 And TestShartBankR(i) = True And DataGridView1.Rows(i).Cells(13).Value = True Then

                        CodTaf += 1
                        tn = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & _
                                                      "  and code_t=" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If tn.Rows.Count > 0 Then
                            If CodTaf = 1 Then tush1 = Trim(tn.Rows(0)(0).ToString)

                            If CodTaf = 2 Then tush2 = Trim(tn.Rows(0)(0).ToString)


                            If CodTaf = 3 Then tush3 = Trim(tn.Rows(0)(0).ToString)

                        End If
                        dt3 = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt3.Rows.Count < 1 Then
                            dt3.Rows.Add("", DBNull.Value, "")
                        End If
                        If CodTaf = 1 Then
                            ShomareChek = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                            mablag1 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                            If Trim(dt3.Rows(0)(1).ToString) = "" Then
                                v1 = Trim(dt3.Rows(0)(2).ToString)
                            Else
                                v1 = Trim(dt3.Rows(0)(2).ToString) & " - تلفن : " & Trim(dt3.Rows(0)(1).ToString)
                            End If
                            Darvagh = Trim(dt3.Rows(0)(0).ToString)
                        End If
                        If CodTaf = 2 Then
                            ShomareChek2 = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                            mablag2 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                            If Trim(dt3.Rows(0)(1).ToString) = "" Then
                                v2 = Trim(dt3.Rows(0)(2).ToString)
                            Else
                                v2 = Trim(dt3.Rows(0)(2).ToString) & " - تلفن : " & Trim(dt3.Rows(0)(1).ToString)
                            End If
                            Darvagh2 = Trim(dt3.Rows(0)(0).ToString)
                        End If
                        If CodTaf = 3 Then
                            ShomareChek3 = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                            mablag3 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                            If Trim(dt3.Rows(0)(1).ToString) = "" Then
                                v3 = Trim(dt3.Rows(0)(2).ToString)
                            Else
                                v3 = Trim(dt3.Rows(0)(2).ToString) & " - تلفن : " & Trim(dt3.Rows(0)(1).ToString)
                            End If
                            Darvagh3 = Trim(dt3.Rows(0)(0).ToString)
                        End If
                        fl2 = True
                        If CodTaf = 3 Then CodTaf = 0 : Exit For
                    End If
                End If
            Next
        End If
        ' The second pass always runs and restarts at slot 1, so every row it accepts overwrites
        ' the values the first pass put in the same slot; slots it does not reach keep the
        ' first-pass values.
        CodTaf = 0
        If L = 0 Then
            For i = 0 To DataGridView1.Rows.Count - 1


                If IsDBNull(DataGridView1.Rows(i).Cells(13).Value) Then DataGridView1.Rows(i).Cells(13).Value = False
                ' This pass is broader than the first: column 13 is not required, and a row
                ' qualifies if any of TestShartBankR, TestShartTankhah or TestShartPhishPardakht
                ' accepts it. Example: one bank row and one petty-cash row with positive credit
                ' fill slots 1 and 2 in grid order.
                If CDec(DataGridView1.Rows(i).Cells(6).Value.ToString) > 0 And (TestShartBankR(i) = True Or TestShartTankhah(i) = True Or TestShartPhishPardakht(i) = True) Then

                    CodTaf += 1
                    tn = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & _
                                              "  and code_t=" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    If tn.Rows.Count > 0 Then
                        If CodTaf = 1 Then tush1 = Trim(tn.Rows(0)(0).ToString)

                        If CodTaf = 2 Then tush2 = Trim(tn.Rows(0)(0).ToString)


                        If CodTaf = 3 Then tush3 = Trim(tn.Rows(0)(0).ToString)

                    End If
                    dt3 = objDbfunctions.FunQry("SELECT  vagh name_m ,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                    If dt3.Rows.Count < 1 Then
                        dt3.Rows.Add("", DBNull.Value, "")

                    End If
                    If CodTaf = 1 Then
                        ShomareChek = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                        mablag1 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                        If Trim(dt3.Rows(0)(1).ToString) = "" Then
                            v1 = Trim(dt3.Rows(0)(2).ToString)
                        Else
                            v1 = Trim(dt3.Rows(0)(2).ToString) & " - تلفن : " & Trim(dt3.Rows(0)(1).ToString)
                        End If
                        Darvagh = Trim(dt3.Rows(0)(0).ToString)
                    End If

                    If CodTaf = 2 Then
                        ShomareChek2 = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                        mablag2 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                        If Trim(dt3.Rows(0)(1).ToString) = "" Then
                            v2 = Trim(dt3.Rows(0)(2).ToString)
                        Else
                            v2 = Trim(dt3.Rows(0)(2).ToString) & " - تلفن : " & Trim(dt3.Rows(0)(1).ToString)
                        End If
                        Darvagh2 = Trim(dt3.Rows(0)(0).ToString)
                    End If

                    If CodTaf = 3 Then
                        ShomareChek3 = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                        mablag3 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                        If Trim(dt3.Rows(0)(1).ToString) = "" Then
                            v3 = Trim(dt3.Rows(0)(2).ToString)
                        Else
                            v3 = Trim(dt3.Rows(0)(2).ToString) & " - تلفن : " & Trim(dt3.Rows(0)(1).ToString)
                        End If
                        Darvagh3 = Trim(dt3.Rows(0)(0).ToString)
                    End If
                    fl2 = True
                    If CodTaf = 3 Then CodTaf = 0 : Exit For
                End If
            Next
        Else
            ' Ticked-rows variant of the second pass; column 13 is neither normalised nor tested
            ' here.
            For i = 0 To DataGridView1.Rows.Count - 1


                If DataGridView1.Rows(i).Cells(19).Value = True And CDec(DataGridView1.Rows(i).Cells(6).Value.ToString) > 0 And (TestShartBankR(i) = True Or TestShartTankhah(i) = True Or TestShartPhishPardakht(i) = True) Then

                    CodTaf += 1
                    tn = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & _
                                              "  and code_t=" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                    If tn.Rows.Count > 0 Then
                        If CodTaf = 1 Then tush1 = Trim(tn.Rows(0)(0).ToString)

                        If CodTaf = 2 Then tush2 = Trim(tn.Rows(0)(0).ToString)


                        If CodTaf = 3 Then tush3 = Trim(tn.Rows(0)(0).ToString)

                    End If
                    dt3 = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                    If dt3.Rows.Count < 1 Then
                        dt3.Rows.Add("", DBNull.Value, "")

                    End If

                    If CodTaf = 1 Then
                        ShomareChek = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                        mablag1 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                        If Trim(dt3.Rows(0)(1).ToString) = "" Then
                            v1 = Trim(dt3.Rows(0)(2).ToString)
                        Else
                            v1 = Trim(dt3.Rows(0)(2).ToString) & " - تلفن : " & Trim(dt3.Rows(0)(1).ToString)
                        End If
                        Darvagh = Trim(dt3.Rows(0)(0).ToString)
                    End If
                    If CodTaf = 2 Then
                        ShomareChek2 = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                        mablag2 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                        If Trim(dt3.Rows(0)(1).ToString) = "" Then
                            v2 = Trim(dt3.Rows(0)(2).ToString)
                        Else
                            v2 = Trim(dt3.Rows(0)(2).ToString) & " - تلفن : " & Trim(dt3.Rows(0)(1).ToString)
                        End If
                        Darvagh2 = Trim(dt3.Rows(0)(0).ToString)
                    End If
                    If CodTaf = 3 Then
                        ShomareChek3 = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                        mablag3 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                        If Trim(dt3.Rows(0)(1).ToString) = "" Then
                            v3 = Trim(dt3.Rows(0)(2).ToString)
                        Else
                            v3 = Trim(dt3.Rows(0)(2).ToString) & " - تلفن : " & Trim(dt3.Rows(0)(1).ToString)
                        End If
                        Darvagh3 = Trim(dt3.Rows(0)(0).ToString)
                    End If
                    fl2 = True
                    If CodTaf = 3 Then CodTaf = 0 : Exit For
                End If
            Next
        End If

        ' Fallback when neither pass accepted a row: rows accepted by TestTankhah fill the slots
        ' instead, taking the payee name from grid column 4 rather than from a database lookup.
        If fl2 = False Then
            If DataGridView1.Rows.Count > 0 Then
                CodTaf = 0
                For i = 0 To DataGridView1.Rows.Count - 1


                    If L = 0 Then
                        If IsDBNull(DataGridView1.Rows(i).Cells(13).Value) Then DataGridView1.Rows(i).Cells(13).Value = False
                        If TestTankhah(i) = True Then
                            ' Here dt3 is replaced by the linked-account-name query, so column 0
                            ' of dt3 holds that name. That is the name the petty-cash certificate
                            ' sentence uses, and it comes from the last row processed. If the
                            ' query returns nothing, dt3 is empty and nothing is printed.
                            dt3 = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & _
                                                      "  and code_t=" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                            CodTaf += 1
                            If CodTaf = 1 Then
                                ShomareChek = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                                mablag1 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                                Darvagh = Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)
                            End If

                            If CodTaf = 2 Then
                                ShomareChek2 = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                                mablag2 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                                Darvagh2 = Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)

                            End If

                            If CodTaf = 3 Then
                                ShomareChek3 = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                                mablag3 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                                Darvagh3 = Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)
                            End If
                            ' fl2 is kept False so the certificate takes the petty-cash wording
                            ' and not the cheque wording.
                            fl2 = False
                            If CodTaf = 3 Then CodTaf = 0 : Exit For
                        End If
                    End If

                    If L = 1 Then
                        If DataGridView1.Rows(i).Cells(19).Value = True And TestTankhah(i) = True Then
                            dt3 = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & _
                                                      "  and code_t=" & Val(DataGridView1.Rows(i).Cells(11).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(16).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                            CodTaf += 1
                            If CodTaf = 1 Then
                                ShomareChek = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                                mablag1 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                                Darvagh = Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)
                            End If

                            If CodTaf = 2 Then
                                ShomareChek2 = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                                mablag2 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                                Darvagh2 = Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)

                            End If

                            If CodTaf = 3 Then
                                ShomareChek3 = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                                mablag3 = Val(DataGridView1.Rows(i).Cells(6).Value.ToString)
                                Darvagh3 = Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)
                            End If
                            fl2 = False
                            If CodTaf = 3 Then CodTaf = 0 : Exit For
                        End If
                    End If
                Next
            End If
        End If
        ' Printing needs at least one row in dt3 and a positive first-slot amount; when nothing
        ' qualified, dt3 is still the empty initial table and the method ends silently.
        If dt3.Rows.Count > 0 And mablag1 > 0 Then
            ' Twelve amount/name pairs: debits use m11, m22, m33, m77, m88, m99 with h1, h2, h11,
            ' h5, h6, h7, and credits use m44, m55, m66, m111, m222, m333 with h111, h4, h44, h8,
            ' h9, h444, each filled in that order.
            Dim m11, m22, m33, m44, m55, m66, m77, m88, m99, m111, m222, m333 As Double
            Dim h1, h2, h11, h111, h4, h44, h5, h6, h7, h8, h9, h444 As String
            h1 = "" : h2 = "" : h11 = "" : h111 = "" : h4 = "" : h44 = "" : h5 = "" : h6 = "" : h7 = "" : h8 = "" : h9 = "" : h444 = ""

            m11 = 0 : m22 = 0 : m33 = 0 : m44 = 0 : m55 = 0 : m66 = 0 : m77 = 0 : m88 = 0 : m99 = 0 : m111 = 0 : m222 = 0 : m333 = 0
            Dim tdt As New DataTable
            For i = 0 To DataGridView1.Rows.Count - 1
                ' Fetches the account name for every grid row (not only qualifying ones), doubling
                ' quotes in the codes. Rows(0) is read directly below, so a row whose codes have
                ' no match raises an exception.
                tdt = objDbfunctions.FunQry(" select name_h from serch_hasab where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(8).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(9).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(10).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(11).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)


                ' A positive debit goes into the first debit slot still at 0. Example: debits 500,
                ' 300 and a zero-debit row of credit 800 give m11=500, m22=300, m44=800. A seventh
                ' debit row finds no free slot and is dropped.
                If CDec(DataGridView1.Rows(i).Cells(5).Value.ToString) > 0 Then
                    If m11 = 0 Then
                        m11 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)
                        h1 = tdt.Rows(0)(0).ToString.Trim
                    Else

                        If m22 = 0 Then
                            m22 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)
                            h2 = tdt.Rows(0)(0).ToString.Trim
                        Else

                            If m33 = 0 Then
                                m33 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)
                                h11 = tdt.Rows(0)(0).ToString.Trim
                            Else

                                If m77 = 0 Then
                                    m77 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)
                                    h5 = tdt.Rows(0)(0).ToString.Trim
                                Else
                                    If m88 = 0 Then
                                        m88 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)
                                        h6 = tdt.Rows(0)(0).ToString.Trim

                                    Else

                                        If m99 = 0 Then
                                            m99 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)

                                            h7 = tdt.Rows(0)(0).ToString.Trim

                                        End If
                                    End If

                                End If
                            End If

                        End If
                    End If
                Else
                    ' Rows without a positive debit are treated as credit rows and take column 6.
                    ' A row whose credit is also 0 stores 0, so its slot still counts as free for
                    ' the next row, but its name stays in the h variable unless a later row
                    ' overwrites it.
                    If m44 = 0 Then
                        m44 = CDec(DataGridView1.Rows(i).Cells(6).Value.ToString)
                        h111 = tdt.Rows(0)(0).ToString.Trim
                    Else
                        If m55 = 0 Then
                            m55 = CDec(DataGridView1.Rows(i).Cells(6).Value.ToString)
                            h4 = tdt.Rows(0)(0).ToString.Trim
                        Else
                            If m66 = 0 Then
                                m66 = CDec(DataGridView1.Rows(i).Cells(6).Value.ToString)
                                h44 = tdt.Rows(0)(0).ToString.Trim

                            Else
                                If m111 = 0 Then
                                    m111 = CDec(DataGridView1.Rows(i).Cells(6).Value.ToString)
                                    h8 = tdt.Rows(0)(0).ToString.Trim

                                Else

                                    If m222 = 0 Then
                                        m222 = CDec(DataGridView1.Rows(i).Cells(6).Value.ToString)
                                        h9 = tdt.Rows(0)(0).ToString.Trim

                                    Else

                                        If m333 = 0 Then
                                            m333 = CDec(DataGridView1.Rows(i).Cells(6).Value.ToString)
                                            h444 = tdt.Rows(0)(0).ToString.Trim

                                        End If

                                    End If

                                End If
                            End If
                        End If
                    End If
                End If

            Next


            ' TextBoxX2 serves as a scratch buffer for the digit-string form of each amount, and
            ' it ends up showing the last amount converted.
            TextBoxX2.Text = mablag1

            Dim mablagh_hst11, mablagh_hst22, mablagh_hst44, tahod As String
            mablagh_hst11 = "" : mablagh_hst22 = "" : mablagh_hst44 = "" : tahod = ""
            ' For more than three digits, the amount is split into the leading part padded with
            ' "000" for Adad and the last three digits for Three. Example: 1250300 gives
            ' Adad("1250000") & " و " & Three(300) & " ریال". When Three of the last three digits
            ' trims to empty, the " و " part is left out.
            If Len(Trim(TextBoxX2.Text)) > 3 Then
                If Trim(Three(CInt(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)))) = "" Then
                    mablagh_hst11 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
                Else
                    mablagh_hst11 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(CInt(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) & " ریال"
                End If
            Else
                ' Amounts of three digits or fewer go to Three alone.
                mablagh_hst11 = Three(CInt(Trim(Val(TextBoxX2.Text)))) & " ریال"
            End If

            ' The second and third amounts are converted only when positive; otherwise their word
            ' strings stay empty.
            If mablag2 > 0 Then
                TextBoxX2.Text = mablag2
                If Len(Trim(TextBoxX2.Text)) > 3 Then
                    If Trim(Three(CInt(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)))) = "" Then
                        mablagh_hst22 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
                    Else
                        mablagh_hst22 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(CInt(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) & " ریال"
                    End If
                Else
                    mablagh_hst22 = Three(CInt(Trim(Val(TextBoxX2.Text)))) & " ریال"
                End If
            End If


            If mablag3 > 0 Then
                TextBoxX2.Text = mablag3
                If Len(Trim(TextBoxX2.Text)) > 3 Then
                    If Trim(Three(CInt(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)))) = "" Then
                        mablagh_hst44 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
                    Else
                        mablagh_hst44 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(CInt(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) & " ریال"
                    End If
                Else
                    mablagh_hst44 = Three(CInt(Trim(Val(TextBoxX2.Text)))) & " ریال"
                End If

            End If


            ' A bank-style payment produces a recipient certificate naming the slot-1 payee, the
            ' slot-1 amount in words and the slot-1 cheque number.
            If fl2 = True Then
                tahod = Trim("  گواهی گیرنده وجه: اینجانب " & Trim(Darvagh) & " گواهی مینمایم مبلغ بحروف " & Trim(mablagh_hst11) & " بموجب چک شماره " & ShomareChek & " بابت کالا / خدمات مشروحه بالا دریافت نموده ام")

            Else
                ' The petty-cash fallback names the value in dt3 column 0 instead, with no cheque
                ' number.
                tahod = Trim("  گواهی تنخواه گردان : اینجانب " & Trim(dt3.Rows(0)(0).ToString) & " گواهی مینمایم مبلغ بحروف " & Trim(mablagh_hst11) & " بابت کالا / خدمات مشروحه بالا هزینه نموده ام")

            End If
            ' Inside the outer guard dt3 already has rows, so this block runs whenever the outer
            ' one does.
            If fl2 = True OrElse dt3.Rows.Count > 0 Then
                Dim P As New Sanade_hazinehDeh3B
                ' chap_samat is True only for the duration of seting(P), so anything that reads it
                ' sees True only during that call.
                chap_samat = True
                seting(P)
                chap_samat = False
                ' Every SetParameterValue call names a parameter of the report, so the parameter
                ' names must match those defined in Sanade_hazinehDeh3B.
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("name_shahrdari", name_shercat)


                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("tahod", tahod)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("MabHorofi", mablagh_hst11)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("MabHorofi2", mablagh_hst22)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("MabHorofi3", mablagh_hst44)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("ChapDarvaghSanadHazine", ChapDarvaghSanadHazine)
                ' A cheque number of "0" is blanked so the report prints nothing rather than a
                ' zero.
                If ShomareChek = "0" Then ShomareChek = ""
                If ShomareChek2 = "0" Then ShomareChek2 = ""
                If ShomareChek3 = "0" Then ShomareChek3 = ""
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("ShomareChek", ShomareChek.ToString.Trim)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("ShomareChek2", ShomareChek2.ToString.Trim)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("ShomareChek3", ShomareChek3.ToString.Trim)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("Darvagh", Darvagh)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("Darvagh2", Darvagh2)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("Darvagh3", Darvagh3)


            ' Report parameters namef and nameb receive name_sh and name_b.
            CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("namef", name_sh)
            CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("nameb", name_b)
            ' Report names do not follow variable names: h1–h3 and h7–h9 receive the six debit
            ' account names, and h4–h6 and h10–h12 receive the six credit names; h11 gets h9 and
            ' h12 gets h444.
            CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("h1", h1)
            CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("h2", h2)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("h3", h11)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("h4", h111)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("h5", h4)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("h6", h44)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("h7", h5)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("h8", h6)


                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("h9", h7)

            CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("h10", h8)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("h12", h444)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("h11", h9)
                ' adres receives the address text of the first payment slot.
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("adres", v1)
                ' The amounts follow the same layout as the names: m1–m3 and m7–m9 are debits,
                ' m4–m6 and m10–m12 are credits.
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("m1", m11)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("m2", m22)

                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("m3", m33)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("m4", m44)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("m5", m55)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("m6", m66)


                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("m7", m77)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("m8", m88)

                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("m9", m99)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("m10", m111)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("m11", m222)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("m12", m333)


            ' jm1 and jm2 receive the trimmed text of TextBox5 and TextBox4.
            CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("jm1", Trim(TextBox5.Text))
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("jm2", Trim(TextBox4.Text))
                ' Linked account names of "0" are blanked in the same way as cheque numbers.
                If tush1 = "0" Then tush1 = ""
                If tush2 = "0" Then tush2 = ""
                If tush3 = "0" Then tush3 = ""
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("shhesab", tush1)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("shhesab2", tush2)
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("shhesab3", tush3)
                Dim dtsh111 As New DataTable
                ' Fetches the attachment descriptions of this document ordered by r; CodTaf is
                ' reset but not used again.
                dtsh111 = objDbfunctions.FunQry(" select  Sharh  from sanadmadarekpayvast where code_s =" & Val(TextBox1.Text) & " and salmali=" & CDbl(Val(id_salmali)) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by r ", ClsFunction.DataType.DataTable)
                CodTaf = 0
                If dtsh111.Rows.Count > 0 Then
                    Dim sh1s, sh2s, sh3s, sh4s, sh5s, sh6s, sh7s, sh8s As String
                    sh1s = "" : sh2s = "" : sh3s = "" : sh4s = "" : sh5s = "" : sh6s = "" : sh7s = "" : sh8s = ""
                    If dtsh111.Rows.Count >= 1 Then sh1s = dtsh111.Rows(0)(0).ToString.Trim
                    ' Each later line rebuilds sh1s from scratch, so the last one that applies
                    ' wins. Example: three rows A, B, C give "A - B - C". Rows beyond the eighth
                    ' are ignored, and p2–p8 always receive empty strings.
                    If dtsh111.Rows.Count >= 2 Then sh1s = dtsh111.Rows(0)(0).ToString.Trim & " - " & dtsh111.Rows(1)(0).ToString.Trim
                    If dtsh111.Rows.Count >= 3 Then sh1s = dtsh111.Rows(0)(0).ToString.Trim & " - " & dtsh111.Rows(1)(0).ToString.Trim & " - " & dtsh111.Rows(2)(0).ToString.Trim
                    If dtsh111.Rows.Count >= 4 Then sh1s = dtsh111.Rows(0)(0).ToString.Trim & " - " & dtsh111.Rows(1)(0).ToString.Trim & " - " & dtsh111.Rows(2)(0).ToString.Trim & " - " & dtsh111.Rows(3)(0).ToString.Trim
                    If dtsh111.Rows.Count >= 5 Then sh1s = dtsh111.Rows(0)(0).ToString.Trim & " - " & dtsh111.Rows(1)(0).ToString.Trim & " - " & dtsh111.Rows(2)(0).ToString.Trim & " - " & dtsh111.Rows(3)(0).ToString.Trim & " - " & dtsh111.Rows(4)(0).ToString.Trim
                    If dtsh111.Rows.Count >= 6 Then sh1s = dtsh111.Rows(0)(0).ToString.Trim & " - " & dtsh111.Rows(1)(0).ToString.Trim & " - " & dtsh111.Rows(2)(0).ToString.Trim & " - " & dtsh111.Rows(3)(0).ToString.Trim & " - " & dtsh111.Rows(4)(0).ToString.Trim & " - " & dtsh111.Rows(5)(0).ToString.Trim
                    If dtsh111.Rows.Count >= 7 Then sh1s = dtsh111.Rows(0)(0).ToString.Trim & " - " & dtsh111.Rows(1)(0).ToString.Trim & " - " & dtsh111.Rows(2)(0).ToString.Trim & " - " & dtsh111.Rows(3)(0).ToString.Trim & " - " & dtsh111.Rows(4)(0).ToString.Trim & " - " & dtsh111.Rows(5)(0).ToString.Trim & " - " & dtsh111.Rows(6)(0).ToString.Trim
                    If dtsh111.Rows.Count >= 8 Then sh1s = dtsh111.Rows(0)(0).ToString.Trim & " - " & dtsh111.Rows(1)(0).ToString.Trim & " - " & dtsh111.Rows(2)(0).ToString.Trim & " - " & dtsh111.Rows(3)(0).ToString.Trim & " - " & dtsh111.Rows(4)(0).ToString.Trim & " - " & dtsh111.Rows(5)(0).ToString.Trim & " - " & dtsh111.Rows(6)(0).ToString.Trim & " - " & dtsh111.Rows(7)(0).ToString.Trim


                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p1", sh1s)
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p2", sh2s)
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p3", sh3s)
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p4", sh4s)
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p5", sh5s)
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p6", sh6s)
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p7", sh7s)
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p8", sh8s)


                Else
                    ' Without attachments, all eight p parameters are still set so the report has
                    ' a value for each.
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p1", "")
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p2", "")
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p3", "")
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p4", "")
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p5", "")
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p6", "")
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p7", "")
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("p8", "")
                End If
                ' Builds an extra Crystal selection clause from the column-18 keys of ticked rows;
                ' it stays empty when nothing is ticked, and then the report covers the whole
                ' document.
                Dim khhhhh As String = ""
                For i = 0 To DataGridView1.RowCount - 1

                    If DataGridView1.Rows(i).Cells(19).Value = True Then
                        khhhhh &= DataGridView1.Rows(i).Cells(18).Value.ToString & ","

                    End If
                Next
                If Not khhhhh = "" Then
                    If khhhhh.Last = "," Then

                        ' Removes the trailing comma. Example: keys 5 and 7 give "5,7," then
                        ' "5,7", wrapped as "[5,7]", ending as " and {sanad_kol.r} in [5,7]".
                        khhhhh = khhhhh.Trim.Substring(0, khhhhh.Length - 1)
                    End If
                    khhhhh = "[" & khhhhh
                    khhhhh &= "]"


                    khhhhh = "  and {sanad_kol.r} in " & khhhhh
                End If

                ' With no cheque number in slot 1, the payee name is taken again from the first
                ' bank-style row that has a sanad2 record, or left empty if there is none.
                If ShomareChek = "" Then

                    Darvagh = ""
                    ' The signer lookup for the date in TextBox2 is replaced by the sanad2 query
                    ' whenever the loop below reaches a qualifying row.
                    dt3 = objDbfunctions.FunQry("select semat,name,AsKarbar,AsEmza from amzakonadegan where date_as<='" & TextBox2.Text.Replace("'", "''") & "' and date_ta>='" & TextBox2.Text.Replace("'", "''") & "' and  amzakonade=N'سوم'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY date_ta DESC", ClsFunction.DataType.DataTable)

                    ' Re-sets ShomareChek, which is empty in this branch, so the report shows no
                    ' cheque number.
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("ShomareChek", ShomareChek.ToString.Trim)

                    For i = 0 To DataGridView1.Rows.Count - 1
                        If L = 0 Then
                            If IsDBNull(DataGridView1.Rows(i).Cells(13).Value) Then DataGridView1.Rows(i).Cells(13).Value = False

                            ' This test does not use column 13: positive credit and TestShartBankR
                            ' are enough, plus a tick in column 19 when L = 1.
                            If CDec(DataGridView1.Rows(i).Cells(6).Value.ToString) > 0 And TestShartBankR(i) = True Then
                                dt3 = objDbfunctions.FunQry("SELECT dae_ch,mab_bas,shomare ,vagh from sanad2 where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                If dt3.Rows.Count > 0 Then
                                    ' Takes the vagh field and replaces Persian yeh (ی) with
                                    ' Arabic yeh (ي), then stops at the first row that has a
                                    ' record.
                                    Darvagh = Trim(dt3.Rows(0)(3).ToString).Replace("ی", "ي")
                                    Exit For

                                End If
                            End If
                        Else


                            If DataGridView1.Rows(i).Cells(19).Value = True And CDec(DataGridView1.Rows(i).Cells(6).Value.ToString) > 0 And TestShartBankR(i) = True Then

                                dt3 = objDbfunctions.FunQry("SELECT dae_ch,mab_bas,shomare ,vagh from sanad2 where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                                If dt3.Rows.Count > 0 Then
                                    Darvagh = Trim(dt3.Rows(0)(3).ToString).Replace("ی", "ي")
                                    Exit For

                                End If
                            End If
                        End If
                    Next
                    ' Overrides the Darvagh parameter set earlier with the value found here, or
                    ' with "" if the loop found nothing.
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).SetParameterValue("Darvagh", Darvagh)

                End If



                ' The report's records are limited to this fiscal year, document number and the
                ' five code fields, plus the optional ticked-row clause.
                CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).RecordSelectionFormula = "{sanad_kol.salmali}=" & Trim(id_salmali) & " and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'" & khhhhh
                ' The viewer is given the report before the print/preview decision, so direct
                ' printing also leaves it assigned until the report is disposed.
                Form_gozaresh.CrystalReportViewer1.ReportSource = P
                If ChapMostagim = True Then
                    ' Prints one collated copy from page 1 through page 100000, which in practice
                    ' means all pages, then releases the report and returns without showing the
                    ' viewer.
                    CType(P, CrystalDecisions.CrystalReports.Engine.ReportDocument).PrintToPrinter(1, True, 1, 100000)
                    P.Close()
                    P.Dispose()
                    Exit Sub
                End If
                ' The preview is modal; once it closes, the viewer's source is cleared before the
                ' report is closed and disposed, so the viewer no longer points at the released
                ' report.
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                P.Close()
                P.Dispose()

            End If
        End If
    End Sub
End Class
