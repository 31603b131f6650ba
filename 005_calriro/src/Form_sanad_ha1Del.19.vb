' Builds an expense voucher for one saved document from the rows of DataGridView1, looking up
' account and payee names in the database, and prints or previews it as a Crystal report when a
' bank-type row fills the first payment slot. Option Compare Text makes every string = comparison
' in this file case-insensitive, including the "0" and "," checks. SanadHazine5Deh works in a
' fixed order: a saved-document guard, a scan that decides whether only rows ticked in column 18
' count, two passes that fill up to four payment slots, a petty-cash fallback pass, debit/credit
' slotting, amounts in words, and then report parameters. All passes write the same local slot
' variables, so a later pass overwrites any slot an earlier pass already filled. Every query and
' the report's record filter also restrict to the session codes held in set_data.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the expense voucher for the document numbered in TextBox1 from the rows of
    ''' DataGridView1. ChapMostagim True sends it straight to the printer; False opens the preview
    ''' dialog. Up to four paying rows fill numbered slots. Slot 1 uses r, ShomareChek, sh5, shh5, adres5.
    ''' Slot 2 uses t, ShomareChek2, sh4, shh4, adres4. Slot 3 uses u, ShomareChek3, sh3, shh3, adres3. Slot 4
    ''' uses v, ShomareChek4, sh2, shh2, adres2.
    ''' </summary>
    Private Sub SanadHazine5Deh(ByVal ChapMostagim As Boolean)
        ' Guard: an unsaved document stops here after an error message that names the number in
        ' TextBox1. Nothing is queried or printed.
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' tedad_Deh acts as a flag with only two values. 0 means every grid row may be used. 1
        ' means at least one row is ticked in column 18, and then only ticked rows count in every
        ' pass below.
        Dim tedad_Deh As Integer
        tedad_Deh = 0
        Dim kr As Integer
        kr = 0
        ' The loop stops at the first ticked row, because one tick is enough to switch every later
        ' pass into ticked-rows-only mode.
        For kr = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(kr).Cells(18).Value = True Then
                tedad_Deh = 1
                Exit For

            End If
        Next
        ' Each slot address starts as "" and stays "" unless a pass fills that slot, so unfilled
        ' slots reach the report blank.
        Dim adres5 As String
        Dim adres4 As String
        Dim adres3 As String
        Dim adres2 As String
        adres5 = ""
        adres4 = ""
        adres3 = ""
        adres2 = ""
        ' SW2T becomes True once any bank-type row fills a slot. It later chooses between the
        ' cheque wording with the printed report and the petty-cash wording.
        Dim SW2T As Boolean = False
        ' dt4HK starts as an empty table. That matters later: if no pass assigns it, the
        ' Rows.Count test before printing fails and the method ends silently.
        Dim dt5HK As New DataTable
        Dim dt4HK As New DataTable
        Dim shh5 As String = ""
        Dim sh5 As String = ""
        Dim ShomareChek As String = ""
        Dim ShomareChek2 As String = ""
        Dim ShomareChek3 As String = ""
        Dim ShomareChek4 As String = ""
        Dim shh4 As String = ""
        Dim sh4 As String = ""
        Dim shh3 As String = ""
        Dim sh3 As String = ""
        Dim shh2 As String = ""
        Dim sh2 As String = ""
        Dim i As Integer
        ' K counts filled slots in the current pass. Values 1 to 4 select slot 1 to 4, and each
        ' pass resets it to 0.
        Dim K As Integer = 0
        ' Decimals default to 0, so r, t, u and v stay 0 for any slot no pass reaches. Only slots
        ' with an amount above 0 get words computed later.
        Dim r, t, u, v As Decimal
        If DataGridView1.Rows.Count > 0 Then
            ' First pass: only rows that pass TestShartBankR, have column 12 ticked and have a
            ' positive column 5 amount. Column 5 must hold numeric text in every row visited,
            ' because CDec of blank or non-numeric text throws.
            For i = 0 To DataGridView1.Rows.Count - 1
                ' The tedad_Deh = 0 and tedad_Deh = 1 blocks are mutually exclusive, so each row
                ' is handled by at most one of them.
                If tedad_Deh = 0 Then
                    ' VB's And does not short-circuit. TestShartBankR(i) and the column 12 read
                    ' run for every row, even when the amount is zero.
                    If CDec(DataGridView1.Rows(i).Cells(5).Value.ToString()) > 0 And TestShartBankR(i) = True And DataGridView1.Rows(i).Cells(12).Value = True Then
                        K = K + 1
                        ' The numeric codes from columns 7 to 10, 15, 13 and 14 go through Val, so
                        ' non-numeric cell text becomes 0 (Val("12a") is 12). The matching name_hv
                        ' becomes the slot's account name (shh5 to shh2).
                        dt5HK = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString()) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString()) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString()) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString()) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString()) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString()) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString()) & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        ' When no account row matches, the slot's shh variable keeps its earlier
                        ' value, which is "" unless a previous pass set it.
                        If dt5HK.Rows.Count > 0 Then
                            If K = 1 Then
                                shh5 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                            If K = 2 Then
                                shh4 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                            If K = 3 Then
                                shh3 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                            If K = 4 Then
                                shh2 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                        End If
                        ' Payee name, phone and address come from the cheque-details row whose r
                        ' equals column 17, for this document number. When there is no details row,
                        ' a placeholder keeps the Rows(0) reads below working.
                        dt4HK = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & set_data.id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString()) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt4HK.Rows.Count < 1 Then
                            dt4HK.Rows.Add(New Object() {"", DBNull.Value, ""})
                        End If
                        ' Column 6 gives the cheque number and column 5 the amount. The Val result
                        ' is converted from Double to Decimal, so 2500000 becomes r = 2500000.
                        If K = 1 Then
                            ' The cheque number is kept as text, leading zeros included. An empty
                            ' cell gives "", and a "0" is blanked before it reaches the report.
                            ShomareChek = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            r = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            ' The placeholder's DBNull phone gives "" through ToString, so a
                            ' missing details row yields an empty address with no phone suffix. A
                            ' real phone is appended after a fixed label, giving "address - label
                            ' : phone".
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres5 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres5 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            ' The payee name comes from the details column aliased name_m (the
                            ' vagh column), not from the account lookup.
                            sh5 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        If K = 2 Then
                            ShomareChek2 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            t = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres4 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres4 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh4 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        If K = 3 Then
                            ShomareChek3 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            u = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres3 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres3 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh3 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        If K = 4 Then
                            ShomareChek4 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            v = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres2 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres2 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh2 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        ' Once set here, SW2T is never set back to False, even if later rows do
                        ' not qualify.
                        SW2T = True
                        ' Slots run out at four. K goes back to 0 and the loop ends, so any fifth
                        ' qualifying row is ignored. Example: six qualifying rows fill slots 1 to
                        ' 4 from the first four.
                        If K = 4 Then
                            K = 0
                            Exit For
                        End If
                    End If
                End If
                If tedad_Deh = 1 Then
                    ' This is the same slot filling as the untick mode above, except that column
                    ' 18 must also be ticked. Example: with rows 2 and 5 ticked, only those two
                    ' rows can fill slots 1 and 2.
                    If DataGridView1.Rows(i).Cells(18).Value = True And CDec(DataGridView1.Rows(i).Cells(5).Value.ToString()) > 0 And TestShartBankR(i) = True And DataGridView1.Rows(i).Cells(12).Value = True Then
                        K = K + 1
                        dt5HK = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString()) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString()) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString()) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString()) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString()) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString()) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString()) & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt5HK.Rows.Count > 0 Then
                            If K = 1 Then
                                shh5 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                            If K = 2 Then
                                shh4 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                            If K = 3 Then
                                shh3 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                            If K = 4 Then
                                shh2 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                        End If
                        ' As in the first branch, the details row is keyed by column 17 and the
                        ' document number in TextBox1.
                        dt4HK = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & set_data.id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString()) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt4HK.Rows.Count < 1 Then
                            dt4HK.Rows.Add(New Object() {"", DBNull.Value, ""})
                        End If
                        If K = 1 Then
                            ShomareChek = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            r = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres5 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres5 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh5 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        If K = 2 Then
                            ShomareChek2 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            t = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres4 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres4 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh4 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        If K = 3 Then
                            ShomareChek3 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            u = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres3 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres3 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh3 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        If K = 4 Then
                            ShomareChek4 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            v = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres2 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres2 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh2 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        SW2T = True
                        If K = 4 Then
                            K = 0
                            Exit For
                        End If
                    End If
                End If
            Next
            ' The second pass restarts at slot 1. Every slot it reaches replaces what the first
            ' pass stored there, and slots it does not reach keep first-pass values. Example: the
            ' first pass fills slots 1–2 and this pass finds one row, so slot 1 is overwritten and
            ' slot 2 keeps its first-pass value.
            K = 0
            For i = 0 To DataGridView1.Rows.Count - 1
                If tedad_Deh = 0 Then
                    ' The condition is wider than in the first pass: any of the bank, petty-cash
                    ' or prepayment tests may pass, and column 12 is not checked at all.
                    If CDec(DataGridView1.Rows(i).Cells(5).Value.ToString()) > 0 And (TestShartBankR(i) Or TestShartTankhah(i) Or TestShartPhishPardakht(i)) = True Then
                        K = K + 1
                        dt5HK = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString()) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString()) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString()) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString()) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString()) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString()) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString()) & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt5HK.Rows.Count > 0 Then
                            If K = 1 Then
                                shh5 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                            If K = 2 Then
                                shh4 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                            If K = 3 Then
                                shh3 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                            If K = 4 Then
                                shh2 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                        End If
                        ' This details query matches the first pass apart from spacing in the
                        ' column list, so a row without cheque details again gets the blank
                        ' placeholder.
                        dt4HK = objDbfunctions.FunQry("SELECT  vagh name_m ,Telephone,Adres from moshakashat_chek_k where salmali=" & set_data.id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString()) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt4HK.Rows.Count < 1 Then
                            dt4HK.Rows.Add(New Object() {"", DBNull.Value, ""})
                        End If
                        If K = 1 Then
                            ShomareChek = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            r = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres5 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres5 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh5 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        If K = 2 Then
                            ShomareChek2 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            t = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres4 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres4 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh4 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        If K = 3 Then
                            ShomareChek3 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            u = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres3 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres3 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh3 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        If K = 4 Then
                            ShomareChek4 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            v = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres2 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres2 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh2 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        ' Any row matched here also marks the voucher as cheque-type, even if it
                        ' passed only TestShartTankhah or TestShartPhishPardakht.
                        SW2T = True
                        If K = 4 Then
                            K = 0
                            Exit For
                        End If
                    End If
                End If
                If tedad_Deh = 1 Then
                    ' This is the ticked-rows-only version of the second pass, with the same
                    ' widened test and the same column 18 requirement as the first pass's ticked
                    ' branch.
                    If DataGridView1.Rows(i).Cells(18).Value = True And CDec(DataGridView1.Rows(i).Cells(5).Value.ToString()) > 0 And (TestShartBankR(i) Or TestShartTankhah(i) Or TestShartPhishPardakht(i)) = True Then
                        K = K + 1
                        dt5HK = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString()) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString()) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString()) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString()) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString()) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString()) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString()) & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt5HK.Rows.Count > 0 Then
                            If K = 1 Then
                                shh5 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                            If K = 2 Then
                                shh4 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                            If K = 3 Then
                                shh3 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                            If K = 4 Then
                                shh2 = Trim(dt5HK.Rows(0).Item(0).ToString())
                            End If
                        End If
                        dt4HK = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & set_data.id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString()) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt4HK.Rows.Count < 1 Then
                            dt4HK.Rows.Add(New Object() {"", DBNull.Value, ""})
                        End If
                        If K = 1 Then
                            ShomareChek = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            r = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres5 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres5 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh5 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        If K = 2 Then
                            ShomareChek2 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            t = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres4 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres4 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh4 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        If K = 3 Then
                            ShomareChek3 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            u = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres3 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres3 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh3 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        If K = 4 Then
                            ShomareChek4 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                            v = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                            If Trim(dt4HK.Rows(0).Item(1).ToString()) = "" Then
                                adres2 = Trim(dt4HK.Rows(0).Item(2).ToString())
                            Else
                                adres2 = Trim(dt4HK.Rows(0).Item(2).ToString()) & " - تلفن : " & Trim(dt4HK.Rows(0).Item(1).ToString())
                            End If
                            sh2 = Trim(dt4HK.Rows(0).Item(0).ToString())
                        End If
                        SW2T = True
                        If K = 4 Then
                            K = 0
                            Exit For
                        End If
                    End If
                End If
            Next
        End If
        ' The fallback runs only when neither earlier pass filled any slot. It fills slots from
        ' rows that pass TestTankhah.
        If SW2T = False Then
            If DataGridView1.Rows.Count > 0 Then
                K = 0
                For i = 0 To DataGridView1.Rows.Count - 1
                    If tedad_Deh = 0 Then
                        ' Here Val reads the amount instead of CDec, so blank or non-numeric text
                        ' counts as 0 and the row is skipped instead of throwing.
                        If TestTankhah(i) = True And Val(DataGridView1.Rows(i).Cells(5).Value.ToString()) > 0 Then
                            ' The account-name lookup lands in dt4HK, not dt5HK, and shh variables
                            ' are not set. The petty-cash wording later reads its name from dt4HK
                            ' row 0, which is the result for the last row that qualified.
                            dt4HK = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString()) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString()) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString()) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString()) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString()) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString()) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString()) & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            K = K + 1
                            If K = 1 Then
                                ShomareChek = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                                r = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                                ' The slot's person name comes from grid column 3, since this path
                                ' has no cheque-details lookup and no address.
                                sh5 = Trim(DataGridView1.Rows(i).Cells(3).Value.ToString())
                            End If
                            If K = 2 Then
                                ShomareChek2 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                                t = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                                sh4 = Trim(DataGridView1.Rows(i).Cells(3).Value.ToString())
                            End If
                            If K = 3 Then
                                ShomareChek3 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                                u = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                                sh3 = Trim(DataGridView1.Rows(i).Cells(3).Value.ToString())
                            End If
                            If K = 4 Then
                                ShomareChek4 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                                v = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                                sh2 = Trim(DataGridView1.Rows(i).Cells(3).Value.ToString())
                            End If
                            ' Setting SW2T to False again keeps the flag False throughout this
                            ' pass, so the cheque wording and the printed report are not chosen.
                            SW2T = False
                            If K = 4 Then
                                K = 0
                                Exit For
                            End If
                        End If
                    End If
                    If tedad_Deh = 1 Then
                        ' This is the ticked-rows-only variant of the petty-cash pass.
                        If DataGridView1.Rows(i).Cells(18).Value = True And TestTankhah(i) = True And Val(DataGridView1.Rows(i).Cells(5).Value.ToString()) > 0 Then
                            dt4HK = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString()) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString()) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString()) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString()) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString()) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString()) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString()) & "     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            K = K + 1
                            If K = 1 Then
                                ShomareChek = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                                r = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                                sh5 = Trim(DataGridView1.Rows(i).Cells(3).Value.ToString())
                            End If
                            If K = 2 Then
                                ShomareChek2 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                                t = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                                sh4 = Trim(DataGridView1.Rows(i).Cells(3).Value.ToString())
                            End If
                            If K = 3 Then
                                ShomareChek3 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                                u = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                                sh3 = Trim(DataGridView1.Rows(i).Cells(3).Value.ToString())
                            End If
                            If K = 4 Then
                                ShomareChek4 = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString())
                                v = Val(DataGridView1.Rows(i).Cells(5).Value.ToString())
                                sh2 = Trim(DataGridView1.Rows(i).Cells(3).Value.ToString())
                            End If
                            SW2T = False
                            If K = 4 Then
                                K = 0
                                Exit For
                            End If
                        End If
                    End If
                Next
            End If
        End If
        ' Output needs a first-slot amount above 0 and a non-empty dt4HK. In the cheque passes
        ' dt4HK always has at least the placeholder row. In the fallback it has rows only if the
        ' last lookup matched.
        If dt4HK.Rows.Count > 0 And r > 0 Then
            ' d1–d12 hold up to six debit amounts (d1, d2, d3, d7, d8, d9) and six credit amounts
            ' (d4, d5, d6, d10, d11, d12). shhd1–shhd12 hold the matching account names.
            Dim d1 As Double
            d1 = 0
            Dim d2 As Double
            d2 = 0
            Dim d3 As Double
            d3 = 0
            Dim d4 As Double
            d4 = 0
            Dim d5 As Double
            d5 = 0
            Dim d6 As Double
            d6 = 0
            Dim d7 As Double
            d7 = 0
            Dim d8 As Double
            d8 = 0
            Dim d9 As Double
            d9 = 0
            Dim d10 As Double
            d10 = 0
            Dim d11 As Double
            d11 = 0
            Dim d12 As Double
            d12 = 0
            Dim shhd1 As String = ""
            Dim shhd2 As String = ""
            Dim shhd3 As String = ""
            Dim shhd4 As String = ""
            Dim shhd5 As String = ""
            Dim shhd6 As String = ""
            Dim shhd7 As String = ""
            Dim shhd8 As String = ""
            Dim shhd9 As String = ""
            Dim shhd10 As String = ""
            Dim shhd11 As String = ""
            Dim shhd12 As String = ""
            Dim dth As New DataTable
            For i = 0 To DataGridView1.Rows.Count - 1
                ' This lookup passes the codes through SqlText as quoted text rather than through
                ' Val, and it reads dth.Rows(0) below. Every grid row therefore needs a matching
                ' serch_hasab record.
                dth = objDbfunctions.FunQry(" select name_h from serch_hasab where salmali=" & Trim(set_data.id_salmali) & " and code_g='" & SqlText(DataGridView1.Rows(i).Cells(7).Value) & "'and code_k='" & SqlText(DataGridView1.Rows(i).Cells(8).Value) & "'and code_m='" & SqlText(DataGridView1.Rows(i).Cells(9).Value) & "'and code_t='" & SqlText(DataGridView1.Rows(i).Cells(10).Value) & "' and code_t2='" & SqlText(DataGridView1.Rows(i).Cells(15).Value) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                ' A positive column 4 amount counts as debit, and anything else counts as credit
                ' using column 5. Each row takes the first debit or credit slot still equal to 0.
                ' Example: column 4 values 100, 0, 200 with column 5 = 50 on the middle row give
                ' d1 = 100, d4 = 50, d2 = 200.
                If CDec(DataGridView1.Rows(i).Cells(4).Value.ToString()) > 0 Then
                    ' Zero marks a free slot. A row whose amount is 0 writes 0, so the slot stays
                    ' free, but its name is still stored and the next row overwrites that name.
                    ' Rows beyond the sixth of a kind are ignored.
                    If d1 = 0 Then
                        d1 = CDec(DataGridView1.Rows(i).Cells(4).Value.ToString())
                        shhd1 = dth.Rows(0).Item(0).ToString().Trim()
                    ElseIf d2 = 0 Then
                        d2 = CDec(DataGridView1.Rows(i).Cells(4).Value.ToString())
                        shhd2 = dth.Rows(0).Item(0).ToString().Trim()
                    ElseIf d3 = 0 Then
                        d3 = CDec(DataGridView1.Rows(i).Cells(4).Value.ToString())
                        shhd3 = dth.Rows(0).Item(0).ToString().Trim()
                    ElseIf d7 = 0 Then
                        d7 = CDec(DataGridView1.Rows(i).Cells(4).Value.ToString())
                        shhd7 = dth.Rows(0).Item(0).ToString().Trim()
                    ElseIf d8 = 0 Then
                        d8 = CDec(DataGridView1.Rows(i).Cells(4).Value.ToString())
                        shhd8 = dth.Rows(0).Item(0).ToString().Trim()
                    ElseIf d9 = 0 Then
                        d9 = CDec(DataGridView1.Rows(i).Cells(4).Value.ToString())
                        shhd9 = dth.Rows(0).Item(0).ToString().Trim()
                    End If
                Else
                    If d4 = 0 Then
                        d4 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString())
                        shhd4 = dth.Rows(0).Item(0).ToString().Trim()
                    ElseIf d5 = 0 Then
                        d5 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString())
                        shhd5 = dth.Rows(0).Item(0).ToString().Trim()
                    ElseIf d6 = 0 Then
                        d6 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString())
                        shhd6 = dth.Rows(0).Item(0).ToString().Trim()
                    ElseIf d10 = 0 Then
                        d10 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString())
                        shhd10 = dth.Rows(0).Item(0).ToString().Trim()
                    ElseIf d11 = 0 Then
                        d11 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString())
                        shhd11 = dth.Rows(0).Item(0).ToString().Trim()
                    ElseIf d12 = 0 Then
                        d12 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString())
                        shhd12 = dth.Rows(0).Item(0).ToString().Trim()
                    End If
                End If
            Next
            ' TextBoxX2 serves as the text buffer for each conversion to words. After this block
            ' it shows the last amount converted: v, u, t or r, whichever came last with a value
            ' above 0.
            TextBoxX2.Text = r
            Dim MabHorofi As String = ""
            Dim MabHorofi2 As String = ""
            Dim MabHorofi3 As String = ""
            Dim MabHorofi4 As String = ""

            Dim tahod As String = ""
            ' Amounts longer than three digits are split. All but the last three digits, padded
            ' with "000", go to Adad, and the last three digits go to Three. The two parts are
            ' joined with " و " unless Three gives blank for the tail. Example: 1250300 becomes
            ' Adad("1250000") plus Three("300").
            If Len(Trim(TextBoxX2.Text)) > 3 Then

                ' Mid from position Len−2 for three characters takes the last three digits.
                ' Example: Len 7 gives Mid(text, 5, 3).
                If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                    MabHorofi = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
                Else
                    MabHorofi = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"
                End If
            Else
                ' Three-digit or shorter amounts go through Three alone, after Val.
                MabHorofi = Three(Trim(Val(TextBoxX2.Text))) & " ریال"
            End If

            ' The second to fourth words are built only for slots with an amount, so an empty slot
            ' passes "" to its MabHorofi parameter.
            If t > 0 Then
                TextBoxX2.Text = t
                If Len(Trim(TextBoxX2.Text)) > 3 Then

                    If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                        MabHorofi2 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
                    Else
                        MabHorofi2 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"
                    End If
                Else
                    MabHorofi2 = Three(Trim(Val(TextBoxX2.Text))) & " ریال"
                End If
            End If
            If u > 0 Then
                TextBoxX2.Text = u
                If Len(Trim(TextBoxX2.Text)) > 3 Then

                    If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                        MabHorofi3 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
                    Else
                        MabHorofi3 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"
                    End If
                Else
                    MabHorofi3 = Three(Trim(Val(TextBoxX2.Text))) & " ریال"
                End If
            End If
            If v > 0 Then
                TextBoxX2.Text = v
                If Len(Trim(TextBoxX2.Text)) > 3 Then

                    If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                        MabHorofi4 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
                    Else
                        MabHorofi4 = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"
                    End If
                Else
                    MabHorofi4 = Three(Trim(Val(TextBoxX2.Text))) & " ریال"
                End If
            End If

            '==========body sanad==========
            If SW2T = True Then
                ' In the cheque case the payee, the amount in words and the cheque number are all
                ' slot 1's. In the petty-cash case dt4HK holds the result of the last lookup run
                ' above, the account name of the last petty-cash row.
                tahod = Trim("  گواهی گیرنده وجه: اینجانب " & Trim(sh5) & " گواهی مینمایم مبلغ بحروف " & Trim(MabHorofi) & " بموجب چک شماره " & ShomareChek & " بابت کالا / خدمات مشروحه بالا دریافت نموده ام")
            Else
                tahod = Trim("  گواهی تنخواه گردان : اینجانب " & Trim(dt4HK.Rows(0).Item(0).ToString()) & " گواهی مینمایم مبلغ بحروف " & Trim(MabHorofi) & " بابت کالا / خدمات مشروحه بالا هزینه نموده ام")
            End If

            ' The report is created, filled and shown only for cheque-type vouchers. Otherwise the
            ' method ends with no report and no message.
            If SW2T = True Then
                ' A new report instance is created on each call and closed and disposed at the end
                ' of this block.
                Dim rpt As New Sanade_hazinehDeh3C
                ' chap_samat is True only while rep_set.seting configures the report, and is reset
                ' straight after.
                chap_samat = True
                Call rep_set.seting(rpt)
                chap_samat = False
                ' The municipality-name parameter receives the company name from set_data.
                rpt.SetParameterValue("name_shahrdari", set_data.name_shercat)
                rpt.SetParameterValue("tahod", tahod)


                ' Slot order for the four amount-in-words parameters is MabHorofi, MabHorofi2, MabHorofi3,
                ' MabHorofi4.
                rpt.SetParameterValue("MabHorofi", MabHorofi)
                rpt.SetParameterValue("MabHorofi2", MabHorofi2)
                rpt.SetParameterValue("MabHorofi3", MabHorofi3)
                rpt.SetParameterValue("MabHorofi4", MabHorofi4)
                ' ChapDarvaghSanadHazine is passed to the report as it stands.
                rpt.SetParameterValue("ChapDarvaghSanadHazine", ChapDarvaghSanadHazine)
                ' Cheque numbers of "0" print blank.
                If ShomareChek = "0" Then ShomareChek = ""
                If ShomareChek2 = "0" Then ShomareChek2 = ""
                If ShomareChek3 = "0" Then ShomareChek3 = ""
                If ShomareChek4 = "0" Then ShomareChek4 = ""
                rpt.SetParameterValue("ShomareChek", ShomareChek.ToString().Trim())
                rpt.SetParameterValue("ShomareChek2", ShomareChek2.ToString().Trim())
                rpt.SetParameterValue("ShomareChek3", ShomareChek3.ToString().Trim())
                rpt.SetParameterValue("ShomareChek4", ShomareChek4.ToString().Trim())
                ' The payee parameters follow slot order. Darvagh gets slot 1 (sh5) and Darvagh4
                ' gets slot 4 (sh2), so the variables' number suffixes run the opposite way.
                rpt.SetParameterValue("Darvagh", sh5)
                rpt.SetParameterValue("Darvagh2", sh4)
                rpt.SetParameterValue("Darvagh3", sh3)
                rpt.SetParameterValue("Darvagh4", sh2)
                rpt.SetParameterValue("namef", name_sh)
                rpt.SetParameterValue("nameb", name_b)
                ' The h parameters carry the debit/credit account names in the same slot scheme as
                ' the m amounts. Setting parameters by name makes the h12-before-h11 order
                ' harmless.
                rpt.SetParameterValue("h1", shhd1)
                rpt.SetParameterValue("h2", shhd2)
                rpt.SetParameterValue("h3", shhd3)
                rpt.SetParameterValue("h4", shhd4)
                rpt.SetParameterValue("h5", shhd5)
                rpt.SetParameterValue("h6", shhd6)
                rpt.SetParameterValue("h7", shhd7)
                rpt.SetParameterValue("h8", shhd8)
                rpt.SetParameterValue("h9", shhd9)
                rpt.SetParameterValue("h10", shhd10)
                rpt.SetParameterValue("h12", shhd12)
                rpt.SetParameterValue("h11", shhd11)
                ' The address parameter gets slot 1's address only.
                rpt.SetParameterValue("adres", adres5)


                ' The slot amounts are passed as Double, matching d1–d12 even though they were
                ' read with CDec.
                rpt.SetParameterValue("m1", d1)
                rpt.SetParameterValue("m2", d2)
                rpt.SetParameterValue("m3", d3)
                rpt.SetParameterValue("m4", d4)
                rpt.SetParameterValue("m5", d5)
                rpt.SetParameterValue("m6", d6)
                rpt.SetParameterValue("m7", d7)
                rpt.SetParameterValue("m8", d8)
                rpt.SetParameterValue("m9", d9)
                rpt.SetParameterValue("m10", d10)
                rpt.SetParameterValue("m11", d11)
                rpt.SetParameterValue("m12", d12)
                ' The two jm parameters take the trimmed text of TextBox5 and TextBox4.
                rpt.SetParameterValue("jm1", Trim(TextBox5.Text))
                rpt.SetParameterValue("jm2", Trim(TextBox4.Text))
                ' As with cheque numbers, an account name of "0" prints blank.
                If shh5 = "0" Then shh5 = ""
                If shh4 = "0" Then shh4 = ""
                If shh3 = "0" Then shh3 = ""
                If shh2 = "0" Then shh2 = ""

                rpt.SetParameterValue("shhesab", shh5)
                rpt.SetParameterValue("shhesab2", shh4)
                rpt.SetParameterValue("shhesab3", shh3)
                rpt.SetParameterValue("shhesab4", shh2)

                Dim dt6K As New DataTable

                ' This fetches the document's attachment descriptions in r order, under the same
                ' session filters.
                dt6K = objDbfunctions.FunQry(" select  Sharh  from sanadmadarekpayvast where code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by r ", ClsFunction.DataType.DataTable)
                K = 0
                If dt6K.Rows.Count > 0 Then
                    Dim pg1 As String = ""
                    Dim pg2 As String = ""
                    Dim pg3 As String = ""
                    Dim pg4 As String = ""
                    Dim pg5 As String = ""
                    Dim pg6 As String = ""
                    Dim pg7 As String = ""
                    Dim pg8 As String = ""

                    ' Each threshold rebuilds pg1 from the first N descriptions joined with " - ",
                    ' so the highest threshold met wins. Example: three rows A, B, C give "A - B -
                    ' C". Descriptions past the eighth are dropped.
                    If dt6K.Rows.Count >= 1 Then
                        pg1 = dt6K.Rows(0).Item(0).ToString().Trim()
                    End If
                    If dt6K.Rows.Count >= 2 Then
                        pg1 = dt6K.Rows(0).Item(0).ToString().Trim() & " - " & dt6K.Rows(1).Item(0).ToString().Trim()
                    End If
                    If dt6K.Rows.Count >= 3 Then
                        pg1 = dt6K.Rows(0).Item(0).ToString().Trim() & " - " & dt6K.Rows(1).Item(0).ToString().Trim() & " - " & dt6K.Rows(2).Item(0).ToString().Trim()


                    End If
                    If dt6K.Rows.Count >= 4 Then
                        pg1 = dt6K.Rows(0).Item(0).ToString().Trim() & " - " & dt6K.Rows(1).Item(0).ToString().Trim() & " - " & dt6K.Rows(2).Item(0).ToString().Trim() & " - " & dt6K.Rows(3).Item(0).ToString().Trim()


                    End If
                    If dt6K.Rows.Count >= 5 Then
                        pg1 = dt6K.Rows(0).Item(0).ToString().Trim() & " - " & dt6K.Rows(1).Item(0).ToString().Trim() & " - " & dt6K.Rows(2).Item(0).ToString().Trim() & " - " & dt6K.Rows(3).Item(0).ToString().Trim() & " - " & dt6K.Rows(4).Item(0).ToString().Trim()

                    End If
                    If dt6K.Rows.Count >= 6 Then
                        pg1 = dt6K.Rows(0).Item(0).ToString().Trim() & " - " & dt6K.Rows(1).Item(0).ToString().Trim() & " - " & dt6K.Rows(2).Item(0).ToString().Trim() & " - " & dt6K.Rows(3).Item(0).ToString().Trim() & " - " & dt6K.Rows(4).Item(0).ToString().Trim() & " - " & dt6K.Rows(5).Item(0).ToString().Trim()

                    End If
                    If dt6K.Rows.Count >= 7 Then
                        pg1 = dt6K.Rows(0).Item(0).ToString().Trim() & " - " & dt6K.Rows(1).Item(0).ToString().Trim() & " - " & dt6K.Rows(2).Item(0).ToString().Trim() & " - " & dt6K.Rows(3).Item(0).ToString().Trim() & " - " & dt6K.Rows(4).Item(0).ToString().Trim() & " - " & dt6K.Rows(5).Item(0).ToString().Trim() & " - " & dt6K.Rows(6).Item(0).ToString().Trim()

                    End If
                    If dt6K.Rows.Count >= 8 Then
                        pg1 = dt6K.Rows(0).Item(0).ToString().Trim() & " - " & dt6K.Rows(1).Item(0).ToString().Trim() & " - " & dt6K.Rows(2).Item(0).ToString().Trim() & " - " & dt6K.Rows(3).Item(0).ToString().Trim() & " - " & dt6K.Rows(4).Item(0).ToString().Trim() & " - " & dt6K.Rows(5).Item(0).ToString().Trim() & " - " & dt6K.Rows(6).Item(0).ToString().Trim() & " - " & dt6K.Rows(7).Item(0).ToString().Trim()

                    End If

                    ' Every description ends up in p1. p2 to p8 stay "" in this branch too.
                    rpt.SetParameterValue("p1", pg1)
                    rpt.SetParameterValue("p2", pg2)
                    rpt.SetParameterValue("p3", pg3)
                    rpt.SetParameterValue("p4", pg4)
                    rpt.SetParameterValue("p5", pg5)
                    rpt.SetParameterValue("p6", pg6)
                    rpt.SetParameterValue("p7", pg7)
                    rpt.SetParameterValue("p8", pg8)
                Else
                    ' With no attachment rows, all eight description parameters are set to "".
                    rpt.SetParameterValue("p1", "")
                    rpt.SetParameterValue("p2", "")
                    rpt.SetParameterValue("p3", "")
                    rpt.SetParameterValue("p4", "")
                    rpt.SetParameterValue("p5", "")
                    rpt.SetParameterValue("p6", "")
                    rpt.SetParameterValue("p7", "")
                    rpt.SetParameterValue("p8", "")
                End If
                ' str1 gathers the column 17 keys of ticked rows, so the report shows only those
                ' rows of sanad_kol.
                Dim str1 As String = ""

                For kr = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(kr).Cells(18).Value = True Then
                        str1 = str1 & DataGridView1.Rows(kr).Cells(17).Value.ToString() & ","
                    End If
                Next
                ' With no ticked row, str1 stays "" and the record filter covers the whole
                ' document. Example: keys 3 and 5 give "3,5," and then "  and {sanad_kol.r} in
                ' [3,5]".
                If str1 <> "" Then
                    ' Only the trailing comma left by the loop is removed, before the list is
                    ' wrapped in Crystal's array brackets.
                    If str1.Last() = "," Then
                        str1 = str1.Trim().Substring(0, str1.Length - 1)
                    End If
                    str1 = "[" & str1
                    str1 = str1 & "]"
                    str1 = "  and {sanad_kol.r} in " & str1

                End If
                ' The selection formula restricts sanad_kol to this fiscal year, this document
                ' number in TextBox1 and the session codes, plus the optional ticked-row list.
                rpt.RecordSelectionFormula = "{sanad_kol.salmali}=" & Trim(set_data.id_salmali) & " and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(set_data.code_a) & "' and {sanad_kol.code_sh}='" & Trim(set_data.code_sh) & "' and {sanad_kol.code_b}='" & Trim(set_data.code_b) & "' and {sanad_kol.code_da}='" & Trim(set_data.code_da) & "' and {sanad_kol.code_dy}='" & Trim(set_data.code_dy) & "'" & str1

                ' The shared viewer on Form_gozaresh receives the report for both printing and
                ' preview.
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                If ChapMostagim = True Then
                    ' PrintToPrinter arguments: one copy, collated, pages 1 to 100000, which
                    ' prints the whole report with no dialog.
                    rpt.PrintToPrinter(1, True, 1, 100000)
                Else
                    ' The preview is modal, so cleanup below waits until the user closes it.
                    Form_gozaresh.ShowDialog()
                End If
                ' The viewer's ReportSource is cleared before the report is closed and disposed,
                ' so the shared form is not left bound to a disposed report.
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                rpt.Close()
                rpt.Dispose()

            End If


        Else
            ' With no first-slot amount, or an empty dt4HK in the fallback case, the method ends
            ' with no output and no message.
            Exit Sub
        End If

    End Sub

End Class
