' Builds and prints an expense voucher report for the voucher whose number is in TextBox1, drawing
' its data from the rows of DataGridView1. SanadHazine4Sh first picks up to three payment rows and
' looks up, for each one, a linked account name and the payee's name, phone and address. When no
' such row exists, it falls back to rows passing TestTankhah. It then sorts every grid row's
' account and amount into six debit and six credit slots and spells the payment amounts out in
' words. Finally it gathers the attached-document descriptions and passes everything as parameters
' to a Crystal Reports voucher, which is printed or shown in Form_gozaresh. Ticking column 18 on
' any row narrows both the payee search and the report's record filter to ticked rows, and
' QuoteLiteral escapes the account codes placed inside quoted SQL literals.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.OleDb
Imports Janus
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Data
Imports Janus.Windows
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports TextboxX_fensaroAll.TextboxX_fensaro
Imports Newtonsoft.Json

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Requires CheckBox2 to be ticked; otherwise it shows an error naming the voucher number and
    ''' returns before any query. ChapMostagim True sends the report straight to the printer. False
    ''' opens it modally in Form_gozaresh, so the call returns only after that window closes. Payee
    ''' data is held in three parallel slots (name, address, cheque number, amount, linked-account
    ''' name) filled in grid order. A slot that a later search does not reach keeps its earlier
    ''' value, or stays empty.
    ''' </summary>
    Private Sub SanadHazine4Sh(ByVal ChapMostagim As Boolean)

        If Not CheckBox2.Checked Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        '********************گیرنده  وجه 
        Dim Adrestarafhesab, Adrestarafhesab2, Adrestarafhesab3 As String
        ' Amounts of payment slots 1, 2 and 3. Adresjm is also part of the print gate: it must be
        ' above zero at the end, so when slot 1 received no positive amount, no report is made.
        Dim Adresjm, Adres1, Adres2 As Decimal

        ' The cheque numbers are Strings, kept as the cell's text. A cheque number of "0" is
        ' blanked before printing.
        Dim NumberChek1a, NumberChek2a, NumberChek3a, ShomH1, ShomH2, ShomH3 As String

        ' Receives the linked-account lookup on name_hv; only the first column of its first row is
        ' read.
        Dim SanadH1 As DataTable

        ' Payee names for slots 1 to 3. On the fallback path they come from grid column 3 instead
        ' of a lookup.
        Dim Nametarafhesab1, Nametarafhesab2, Nametarafhesab3 As String

        ' This flag becomes True only when a bank or payment row supplied a payee. It selects the
        ' cheque wording; the report is also built when the petty-cash fallback found a row.
        Dim FlagSanadH As Boolean

        ' In the two payment passes this holds the payee lookup (name, Telephone, Adres). In the
        ' fallback it holds the name_hv lookup instead. Its row count after all passes is part of
        ' the print gate, and on the fallback path its first cell names the holder in the
        ' certificate sentence.
        Dim DtSerch As DataTable

        ' Number of slots the current pass has filled so far; reaching 3 ends that pass.
        Dim t2 As Integer
        ' Becomes 1 when at least one row has column 18 ticked; every search below then skips
        ' unticked rows.
        Dim NextTypeSanad As Integer = 0
        Dim t As Integer = 0


        ' Stops at the first ticked row, since one is enough to switch the mode.
        For t = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(t).Cells(18).Value = True Then
                NextTypeSanad = 1
                Exit For
            End If
        Next


        ' Everything starts empty, so any slot the searches do not reach sends empty strings or
        ' zero to the report.
        Adrestarafhesab = "" : Adrestarafhesab2 = "" : Adrestarafhesab3 = ""

        FlagSanadH = False
        SanadH1 = New DataTable
        ' A fresh table with no rows: if no pass assigns DtSerch, the print gate below fails and
        ' nothing is printed.
        DtSerch = New DataTable

        ShomH1 = "" : Nametarafhesab1 = "" : NumberChek1a = "" : NumberChek2a = "" : NumberChek3a = ""
        ShomH2 = "" : Nametarafhesab2 = ""
        ShomH3 = "" : Nametarafhesab3 = ""

        t2 = 0
        ' With an empty grid, both payment passes and the fallback are skipped, DtSerch keeps zero
        ' rows and no report is made.
        If DataGridView1.Rows.Count > 0 Then


            ' First pass: rows with a positive column-5 amount, passing TestShartBankR, and with
            ' column 12 ticked. Up to three such rows fill slots 1, 2 and 3 in grid order.
            For C As Integer = 0 To DataGridView1.Rows.Count - 1

                ' Only one of the two branches below runs for a row, since NextTypeSanad is either
                ' 0 or 1.
                If NextTypeSanad = 0 Then

                    ' And does not short-circuit, so TestShartBankR runs for every row, and CDec
                    ' must succeed on column 5's text for every row, or the exception leaves this
                    ' method.
                    If CDec(DataGridView1.Rows(C).Cells(5).Value.ToString) > 0 And (TestShartBankR(C)) And DataGridView1.Rows(C).Cells(12).Value = True Then

                        t2 = t2 + 1

                        ' Linked-account lookup by the row's codes: columns 7, 8, 9, 10 and 15
                        ' give code_g, code_k, code_m, code_t and code_t2; columns 13 and 14 give
                        ' code_groh and code_zirgroh. Each passes through Val, so a blank cell
                        ' becomes 0. code_a to code_dy are defined outside this method and filter
                        ' every query here.
                        SanadH1 = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(C).Cells(7).Value.ToString) & _
                              "  and code_k=" & Val(DataGridView1.Rows(C).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(C).Cells(9).Value.ToString) & _
                              "  and code_t=" & Val(DataGridView1.Rows(C).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(C).Cells(15).Value.ToString) & _
                       "  and code_groh=" & Val(DataGridView1.Rows(C).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(C).Cells(14).Value.ToString) & _
                       "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                        ' When nothing matches, the slot's account name keeps its previous value.
                        If SanadH1.Rows.Count > 0 Then
                            If t2 = 1 Then
                                ShomH1 = Trim(SanadH1.Rows(0)(0).ToString)
                            End If
                            If t2 = 2 Then
                                ShomH2 = Trim(SanadH1.Rows(0)(0).ToString)
                            End If
                            If t2 = 3 Then
                                ShomH3 = Trim(SanadH1.Rows(0)(0).ToString)
                            End If
                        End If

                        ' Payee lookup for this row: column 17 is matched to r and the voucher
                        ' number in TextBox1 to code_s. The vagh column is aliased name_m and read
                        ' as column 0, Telephone as column 1 and Adres as column 2.
                        DtSerch = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(C).Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & _
                                          " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If DtSerch.Rows.Count < 1 Then
                            DtSerch.Rows.Add(New Object() {"", DBNull.Value, ""})
                        End If
                        ' The phone is appended after the address only when its trimmed text is
                        ' non-empty; the placeholder's DBNull phone reads as empty, so only the
                        ' address is kept. Example: Adres "X St" and Telephone "123" give "X St -
                        ' تلفن : 123".
                        If t2 = 1 Then

                            ' Column 6 supplies the cheque number as text, and column 5 the
                            ' amount, through Val.
                            NumberChek1a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                            Adresjm = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)
                            If Trim(DtSerch.Rows(0)(1).ToString) = "" Then
                                Adrestarafhesab = Trim(DtSerch.Rows(0)(2).ToString)
                            Else
                                Adrestarafhesab = Trim(DtSerch.Rows(0)(2).ToString) & " - تلفن : " & Trim(DtSerch.Rows(0)(1).ToString)

                            End If
                            Nametarafhesab1 = Trim(DtSerch.Rows(0)(0).ToString)
                        End If
                        If t2 = 2 Then

                            NumberChek2a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                            Adres1 = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)
                            If Trim(DtSerch.Rows(0)(1).ToString) = "" Then
                                Adrestarafhesab2 = Trim(DtSerch.Rows(0)(2).ToString)
                            Else
                                Adrestarafhesab2 = Trim(DtSerch.Rows(0)(2).ToString) & " - تلفن : " & Trim(DtSerch.Rows(0)(1).ToString)

                            End If
                            Nametarafhesab2 = Trim(DtSerch.Rows(0)(0).ToString)
                        End If
                        If t2 = 3 Then

                            NumberChek3a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                            Adres2 = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)
                            If Trim(DtSerch.Rows(0)(1).ToString) = "" Then
                                Adrestarafhesab3 = Trim(DtSerch.Rows(0)(2).ToString)
                            Else
                                Adrestarafhesab3 = Trim(DtSerch.Rows(0)(2).ToString) & " - تلفن : " & Trim(DtSerch.Rows(0)(1).ToString)

                            End If
                            Nametarafhesab3 = Trim(DtSerch.Rows(0)(0).ToString)
                        End If
                        ' Set on every fill, so after the passes it is True exactly when at least
                        ' one payee row was taken.
                        FlagSanadH = True
                        ' Third slot filled: the scan stops, and any further qualifying rows do
                        ' not appear among the payees.
                        If t2 = 3 Then
                            t2 = 0
                            Exit For
                        End If
                    End If
                End If

                ' Same search as the branch above, limited to rows ticked in column 18.
                If NextTypeSanad = 1 Then

                    If DataGridView1.Rows(C).Cells(18).Value = True And CDec(DataGridView1.Rows(C).Cells(5).Value.ToString) > 0 And TestShartBankR(C) And DataGridView1.Rows(C).Cells(12).Value = True Then

                        t2 = t2 + 1

                        SanadH1 = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(C).Cells(7).Value.ToString) & _
                              "  and code_k=" & Val(DataGridView1.Rows(C).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(C).Cells(9).Value.ToString) & _
                              "  and code_t=" & Val(DataGridView1.Rows(C).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(C).Cells(15).Value.ToString) & _
                       "  and code_groh=" & Val(DataGridView1.Rows(C).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(C).Cells(14).Value.ToString) & _
                       "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                        If SanadH1.Rows.Count > 0 Then
                            If t2 = 1 Then
                                ShomH1 = Trim(SanadH1.Rows(0)(0).ToString)
                            End If
                            If t2 = 2 Then
                                ShomH2 = Trim(SanadH1.Rows(0)(0).ToString)
                            End If
                            If t2 = 3 Then
                                ShomH3 = Trim(SanadH1.Rows(0)(0).ToString)
                            End If
                        End If

                        DtSerch = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(C).Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & _
                          " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If DtSerch.Rows.Count < 1 Then
                            DtSerch.Rows.Add(New Object() {"", DBNull.Value, ""})
                        End If


                        If t2 = 1 Then

                            NumberChek1a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                            Adresjm = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)
                            If Trim(DtSerch.Rows(0)(1).ToString) = "" Then
                                Adrestarafhesab = Trim(DtSerch.Rows(0)(2).ToString)
                            Else
                                Adrestarafhesab = Trim(DtSerch.Rows(0)(2).ToString) & " - تلفن : " & Trim(DtSerch.Rows(0)(1).ToString)

                            End If
                            Nametarafhesab1 = Trim(DtSerch.Rows(0)(0).ToString)
                        End If
                        If t2 = 2 Then

                            NumberChek2a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                            Adres1 = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)
                            If Trim(DtSerch.Rows(0)(1).ToString) = "" Then
                                Adrestarafhesab2 = Trim(DtSerch.Rows(0)(2).ToString)
                            Else
                                Adrestarafhesab2 = Trim(DtSerch.Rows(0)(2).ToString) & " - تلفن : " & Trim(DtSerch.Rows(0)(1).ToString)

                            End If
                            Nametarafhesab2 = Trim(DtSerch.Rows(0)(0).ToString)
                        End If
                        If t2 = 3 Then

                            NumberChek3a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                            Adres2 = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)
                            If Trim(DtSerch.Rows(0)(1).ToString) = "" Then
                                Adrestarafhesab3 = Trim(DtSerch.Rows(0)(2).ToString)
                            Else
                                Adrestarafhesab3 = Trim(DtSerch.Rows(0)(2).ToString) & " - تلفن : " & Trim(DtSerch.Rows(0)(1).ToString)

                            End If
                            Nametarafhesab3 = Trim(DtSerch.Rows(0)(0).ToString)
                        End If

                        FlagSanadH = True
                        If t2 = 3 Then
                            t2 = 0
                            Exit For
                        End If
                    End If
                End If
            Next

            ' Second pass restarts at slot 1 with a wider test: rows passing TestShartBankR,
            ' TestShartTankhah or TestShartPhishPardakht, and column 12 is no longer required.
            ' Each slot this pass reaches overwrites what the first pass stored there; slots it
            ' does not reach keep their first-pass values. Example: the first pass fills slots 1
            ' and 2 from rows 4 and 6; if this pass matches rows 2 and 4, slot 1 becomes row 2 and
            ' slot 2 becomes row 4.
            t2 = 0
            For C As Integer = 0 To DataGridView1.Rows.Count - 1

                If NextTypeSanad = 0 Then
                    ' Or does not short-circuit either, so all three tests run on every row that
                    ' reaches this line.
                    If CDec(DataGridView1.Rows(C).Cells(5).Value.ToString) > 0 And (TestShartBankR(C) Or TestShartTankhah(C) Or TestShartPhishPardakht(C)) Then
                        t2 = t2 + 1

                        SanadH1 = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(C).Cells(7).Value.ToString) & _
                              "  and code_k=" & Val(DataGridView1.Rows(C).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(C).Cells(9).Value.ToString) & _
                              "  and code_t=" & Val(DataGridView1.Rows(C).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(C).Cells(15).Value.ToString) & _
                       "  and code_groh=" & Val(DataGridView1.Rows(C).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(C).Cells(14).Value.ToString) & _
                       "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                        If SanadH1.Rows.Count > 0 Then
                            If t2 = 1 Then
                                ShomH1 = Trim(SanadH1.Rows(0)(0).ToString)
                            End If
                            If t2 = 2 Then
                                ShomH2 = Trim(SanadH1.Rows(0)(0).ToString)
                            End If
                            If t2 = 3 Then
                                ShomH3 = Trim(SanadH1.Rows(0)(0).ToString)
                            End If
                        End If

                        DtSerch = objDbfunctions.FunQry("SELECT  vagh name_m ,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(C).Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & _
                                " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                        ' When the payee table has no row, a placeholder of empty name, empty phone
                        ' and empty address is added. This keeps the Rows(0) reads below from
                        ' throwing and keeps the later row-count gate satisfied.
                        If DtSerch.Rows.Count < 1 Then
                            DtSerch.Rows.Add(New Object() {"", DBNull.Value, ""})
                        End If
                        If t2 = 1 Then
                            NumberChek1a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                            Adresjm = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)
                            If Trim(DtSerch.Rows(0)(1).ToString) = "" Then
                                Adrestarafhesab = Trim(DtSerch.Rows(0)(2).ToString)
                            Else
                                Adrestarafhesab = Trim(DtSerch.Rows(0)(2).ToString) & " - تلفن : " & Trim(DtSerch.Rows(0)(1).ToString)

                            End If
                            Nametarafhesab1 = Trim(DtSerch.Rows(0)(0).ToString)
                        End If
                        If t2 = 2 Then

                            NumberChek2a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                            Adres1 = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)
                            If Trim(DtSerch.Rows(0)(1).ToString) = "" Then
                                Adrestarafhesab2 = Trim(DtSerch.Rows(0)(2).ToString)
                            Else
                                Adrestarafhesab2 = Trim(DtSerch.Rows(0)(2).ToString) & " - تلفن : " & Trim(DtSerch.Rows(0)(1).ToString)

                            End If
                            Nametarafhesab2 = Trim(DtSerch.Rows(0)(0).ToString)
                        End If
                        If t2 = 3 Then
                            NumberChek3a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                            Adres2 = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)
                            If Trim(DtSerch.Rows(0)(1).ToString) = "" Then
                                Adrestarafhesab3 = Trim(DtSerch.Rows(0)(2).ToString)
                            Else
                                Adrestarafhesab3 = Trim(DtSerch.Rows(0)(2).ToString) & " - تلفن : " & Trim(DtSerch.Rows(0)(1).ToString)

                            End If
                            Nametarafhesab3 = Trim(DtSerch.Rows(0)(0).ToString)
                        End If
                        FlagSanadH = True
                        If t2 = 3 Then
                            t2 = 0
                            Exit For
                        End If
                    End If
                End If

                ' Ticked-rows variant of the second pass, with the same slot filling and the same
                ' stop at three.
                If NextTypeSanad = 1 Then
                    If DataGridView1.Rows(C).Cells(18).Value = True And CDec(DataGridView1.Rows(C).Cells(5).Value.ToString) > 0 And (TestShartBankR(C) Or TestShartTankhah(C) Or TestShartPhishPardakht(C)) Then

                        t2 = t2 + 1

                        SanadH1 = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(C).Cells(7).Value.ToString) & _
                              "  and code_k=" & Val(DataGridView1.Rows(C).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(C).Cells(9).Value.ToString) & _
                              "  and code_t=" & Val(DataGridView1.Rows(C).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(C).Cells(15).Value.ToString) & _
                       "  and code_groh=" & Val(DataGridView1.Rows(C).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(C).Cells(14).Value.ToString) & _
                       "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                        If SanadH1.Rows.Count > 0 Then
                            If t2 = 1 Then
                                ShomH1 = Trim(SanadH1.Rows(0)(0).ToString)
                            End If
                            If t2 = 2 Then
                                ShomH2 = Trim(SanadH1.Rows(0)(0).ToString)
                            End If
                            If t2 = 3 Then
                                ShomH3 = Trim(SanadH1.Rows(0)(0).ToString)
                            End If
                        End If

                        DtSerch = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(C).Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & _
                      " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                        If DtSerch.Rows.Count < 1 Then
                            DtSerch.Rows.Add(New Object() {"", DBNull.Value, ""})
                        End If
                        If t2 = 1 Then

                            NumberChek1a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                            Adresjm = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)
                            If Trim(DtSerch.Rows(0)(1).ToString) = "" Then
                                Adrestarafhesab = Trim(DtSerch.Rows(0)(2).ToString)
                            Else
                                Adrestarafhesab = Trim(DtSerch.Rows(0)(2).ToString) & " - تلفن : " & Trim(DtSerch.Rows(0)(1).ToString)

                            End If
                            Nametarafhesab1 = Trim(DtSerch.Rows(0)(0).ToString)
                        End If
                        If t2 = 2 Then

                            NumberChek2a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                            Adres1 = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)
                            If Trim(DtSerch.Rows(0)(1).ToString) = "" Then
                                Adrestarafhesab2 = Trim(DtSerch.Rows(0)(2).ToString)
                            Else
                                Adrestarafhesab2 = Trim(DtSerch.Rows(0)(2).ToString) & " - تلفن : " & Trim(DtSerch.Rows(0)(1).ToString)

                            End If
                            Nametarafhesab2 = Trim(DtSerch.Rows(0)(0).ToString)
                        End If
                        If t2 = 3 Then

                            NumberChek3a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                            Adres2 = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)
                            If Trim(DtSerch.Rows(0)(1).ToString) = "" Then
                                Adrestarafhesab3 = Trim(DtSerch.Rows(0)(2).ToString)
                            Else
                                Adrestarafhesab3 = Trim(DtSerch.Rows(0)(2).ToString) & " - تلفن : " & Trim(DtSerch.Rows(0)(1).ToString)

                            End If
                            Nametarafhesab3 = Trim(DtSerch.Rows(0)(0).ToString)
                        End If

                        FlagSanadH = True
                        If t2 = 3 Then
                            t2 = 0
                            Exit For
                        End If

                    End If
                End If

            Next
        End If

        '------------------------------------

        If Not FlagSanadH Then
            ' Fallback, run only when neither pass took a row: up to three rows passing
            ' TestTankhah fill the slots. The name comes from grid column 3, not from a payee
            ' lookup, and no address or linked-account name is set. The column-5 amount is not
            ' tested here, so slot 1 may end at zero, and then the print gate stops the report.
            If DataGridView1.Rows.Count > 0 Then
                t2 = 0
                For C As Integer = 0 To DataGridView1.Rows.Count - 1

                    If NextTypeSanad = 0 Then
                        If TestTankhah(C) Then
                            ' The name_hv result goes into DtSerch, so after the loop DtSerch
                            ' holds the lookup for the last row matched. Its first cell later
                            ' names the holder in the certificate text.
                            DtSerch = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(C).Cells(7).Value.ToString) & _
                       "  and code_k=" & Val(DataGridView1.Rows(C).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(C).Cells(9).Value.ToString) & _
                       "  and code_t=" & Val(DataGridView1.Rows(C).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(C).Cells(15).Value.ToString) & _
                       "  and code_groh=" & Val(DataGridView1.Rows(C).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(C).Cells(14).Value.ToString) & _
                       "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                            t2 = t2 + 1
                            If t2 = 1 Then
                                NumberChek1a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                                Adresjm = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)

                                ' Column 3 supplies the name in this fallback.
                                Nametarafhesab1 = Trim(DataGridView1.Rows(C).Cells(3).Value.ToString)

                            End If
                            If t2 = 2 Then
                                NumberChek2a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                                Adres1 = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)

                                Nametarafhesab2 = Trim(DataGridView1.Rows(C).Cells(3).Value.ToString)
                            End If
                            If t2 = 3 Then
                                NumberChek3a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                                Adres2 = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)

                                Nametarafhesab3 = Trim(DataGridView1.Rows(C).Cells(3).Value.ToString)
                            End If

                            ' Stays False, so the certificate text later uses the TestTankhah
                            ' wording instead of the cheque wording.
                            FlagSanadH = False
                            If t2 = 3 Then
                                t2 = 0
                                Exit For
                            End If
                        End If
                    End If

                    If NextTypeSanad = 1 Then
                        ' Ticked-rows variant of the fallback.
                        If DataGridView1.Rows(C).Cells(18).Value = True And TestTankhah(C) Then
                            DtSerch = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(C).Cells(7).Value.ToString) & _
                       "  and code_k=" & Val(DataGridView1.Rows(C).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(C).Cells(9).Value.ToString) & _
                       "  and code_t=" & Val(DataGridView1.Rows(C).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(C).Cells(15).Value.ToString) & _
                       "  and code_groh=" & Val(DataGridView1.Rows(C).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(C).Cells(14).Value.ToString) & _
                       "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                            t2 = t2 + 1
                            If t2 = 1 Then
                                NumberChek1a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                                Adresjm = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)

                                Nametarafhesab1 = Trim(DataGridView1.Rows(C).Cells(3).Value.ToString)

                            End If
                            If t2 = 2 Then
                                NumberChek2a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                                Adres1 = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)

                                Nametarafhesab2 = Trim(DataGridView1.Rows(C).Cells(3).Value.ToString)
                            End If
                            If t2 = 3 Then
                                NumberChek3a = Trim(DataGridView1.Rows(C).Cells(6).Value.ToString)
                                Adres2 = Val(DataGridView1.Rows(C).Cells(5).Value.ToString)

                                Nametarafhesab3 = Trim(DataGridView1.Rows(C).Cells(3).Value.ToString)
                            End If

                            FlagSanadH = False
                            If t2 = 3 Then
                                t2 = 0
                                Exit For
                            End If
                        End If
                    End If
                Next
            End If
        End If

        '******************** sanad h 

        If DtSerch.Rows.Count > 0 And Adresjm > 0 Then

            ' Reached only when DtSerch has a row and slot 1's amount is above zero. After a
            ' payment pass, DtSerch always has a row because of the placeholder. After the
            ' fallback it has one only if the last name_hv lookup matched. ShomSanadH1 to
            ' ShomSanadH12 become report parameters m1 to m12, and NameH1 to NameH12 become h1 to
            ' h12.
            Dim ShomSanadH1, ShomSanadH2, ShomSanadH3, ShomSanadH4 As Double
            Dim ShomSanadH5, ShomSanadH6, ShomSanadH7, ShomSanadH8 As Double
            Dim ShomSanadH9, ShomSanadH10, ShomSanadH11, ShomSanadH12 As Double
            Dim NameH10, NameH9, NameH8, NameH7, NameH6 As String
            Dim NameH5, NameH4, NameH3, NameH2, NameH1 As String
            Dim NameH11 As String
            Dim NameH12 As String

            ShomSanadH1 = 0 : ShomSanadH2 = 0 : ShomSanadH3 = 0 : ShomSanadH4 = 0 : ShomSanadH5 = 0
            ShomSanadH6 = 0 : ShomSanadH7 = 0 : ShomSanadH8 = 0 : ShomSanadH9 = 0 : ShomSanadH10 = 0
            ShomSanadH11 = 0
            ShomSanadH12 = 0

            NameH1 = "" : NameH2 = "" : NameH3 = "" : NameH4 = "" : NameH5 = ""
            NameH6 = "" : NameH7 = "" : NameH8 = "" : NameH9 = "" : NameH10 = ""
            NameH11 = ""
            NameH12 = ""


            Dim SanadH2 As DataTable
            SanadH2 = New DataTable


            ' Every grid row, ticked or not, is sorted here. A positive column-4 amount goes to
            ' the first empty slot of 1, 2, 3, 7, 8, 9; otherwise column 5 goes to the first empty
            ' slot of 4, 5, 6, 10, 11, 12. A slot counts as empty while it holds 0, and rows past
            ' the sixth in a group are left out. Example: column-4 values 500 and 300, then a row
            ' with column 4 = 0 and column 5 = 800, give m1 = 500, m2 = 300 and m4 = 800.
            For C As Integer = 0 To DataGridView1.Rows.Count - 1

                ' Account name by the five account codes, compared as quoted text. QuoteLiteral
                ' doubles any apostrophe in the cell text so it stays inside the literal.
                SanadH2 = objDbfunctions.FunQry(" select name_h from serch_hasab where salmali=" & Trim(id_salmali) & " and code_g='" & QuoteLiteral(Trim(DataGridView1.Rows(C).Cells(7).Value.ToString)) & "'and code_k='" & QuoteLiteral(Trim(DataGridView1.Rows(C).Cells(8).Value.ToString)) & "'and code_m='" & QuoteLiteral(Trim(DataGridView1.Rows(C).Cells(9).Value.ToString)) & "'and code_t='" & QuoteLiteral(Trim(DataGridView1.Rows(C).Cells(10).Value.ToString)) & "' and code_t2='" & QuoteLiteral(Trim(DataGridView1.Rows(C).Cells(15).Value.ToString)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                If CDec(DataGridView1.Rows(C).Cells(4).Value.ToString) > 0 Then
                    If ShomSanadH1 = 0 Then
                        ShomSanadH1 = CDec(DataGridView1.Rows(C).Cells(4).Value.ToString)
                        NameH1 = SanadH2.Rows(0)(0).ToString.Trim()
                    ElseIf ShomSanadH2 = 0 Then
                        ShomSanadH2 = CDec(DataGridView1.Rows(C).Cells(4).Value.ToString)
                        NameH2 = SanadH2.Rows(0)(0).ToString.Trim()
                    ElseIf ShomSanadH3 = 0 Then
                        ShomSanadH3 = CDec(DataGridView1.Rows(C).Cells(4).Value.ToString)
                        NameH3 = SanadH2.Rows(0)(0).ToString.Trim()
                    ElseIf ShomSanadH7 = 0 Then
                        ShomSanadH7 = CDec(DataGridView1.Rows(C).Cells(4).Value.ToString)
                        NameH7 = SanadH2.Rows(0)(0).ToString.Trim()
                    ElseIf ShomSanadH8 = 0 Then
                        ShomSanadH8 = CDec(DataGridView1.Rows(C).Cells(4).Value.ToString)
                        NameH8 = SanadH2.Rows(0)(0).ToString.Trim()
                    ElseIf ShomSanadH9 = 0 Then
                        ShomSanadH9 = CDec(DataGridView1.Rows(C).Cells(4).Value.ToString)
                        NameH9 = SanadH2.Rows(0)(0).ToString.Trim()
                    End If
                Else
                    ' A credit row whose column-5 amount is 0 stores 0, so its slot still counts
                    ' as empty, and the next credit row overwrites both the amount and the name.
                    If ShomSanadH4 = 0 Then
                        ShomSanadH4 = CDec(DataGridView1.Rows(C).Cells(5).Value.ToString)
                        NameH4 = SanadH2.Rows(0)(0).ToString.Trim()
                    ElseIf ShomSanadH5 = 0 Then
                        ShomSanadH5 = CDec(DataGridView1.Rows(C).Cells(5).Value.ToString)
                        NameH5 = SanadH2.Rows(0)(0).ToString.Trim()
                    ElseIf ShomSanadH6 = 0 Then
                        ShomSanadH6 = CDec(DataGridView1.Rows(C).Cells(5).Value.ToString)
                        NameH6 = SanadH2.Rows(0)(0).ToString.Trim()
                    ElseIf ShomSanadH10 = 0 Then
                        ShomSanadH10 = CDec(DataGridView1.Rows(C).Cells(5).Value.ToString)
                        NameH10 = SanadH2.Rows(0)(0).ToString.Trim()
                    ElseIf ShomSanadH11 = 0 Then
                        ShomSanadH11 = CDec(DataGridView1.Rows(C).Cells(5).Value.ToString)
                        NameH11 = SanadH2.Rows(0)(0).ToString.Trim()
                    ElseIf ShomSanadH12 = 0 Then
                        ShomSanadH12 = CDec(DataGridView1.Rows(C).Cells(5).Value.ToString)
                        NameH12 = SanadH2.Rows(0)(0).ToString.Trim()
                    End If
                End If


            Next

            ' TextBoxX2 serves as scratch space for the digit string. After the three conversions
            ' it is left showing the last positive amount worded among Adresjm, Adres1 and Adres2.
            TextBoxX2.Text = Adresjm

            Dim MabHorofi As String = "" : Dim MabHorofi2 As String = "" : Dim MabHorofi3 As String = "" : Dim VagheZekr As String : VagheZekr = ""
            ' Longer than three characters: the digits before the last three, padded with "000",
            ' are worded by Adad, and the last three by Three, joined with " و ". Example: 1250300
            ' becomes Adad("1250000") & " و " & Three("300") & " ریال". When Three gives a blank
            ' for the last three digits, only Adad's part is used.
            If Len(Trim(TextBoxX2.Text)) > 3 Then
                If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                    MabHorofi = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
                Else
                    MabHorofi = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"

                End If
            Else
                ' Three characters or fewer: Three alone words the value.
                MabHorofi = Three(Trim(Val(TextBoxX2.Text))) & " ریال"
            End If

            ' Slots 2 and 3 are worded the same way, but only when their amounts are positive;
            ' otherwise MabHorofi2 and MabHorofi3 stay empty.
            If Adres1 > 0 Then
                TextBoxX2.Text = Adres1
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

            If Adres2 > 0 Then
                TextBoxX2.Text = Adres2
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

            ' The "0" cheque-number blanking comes later, so this sentence carries column 6's
            ' trimmed text as it was.
            If FlagSanadH Then
                ' The name, the amount in words and the cheque number all come from slot 1.
                VagheZekr = Trim("  گواهی گیرنده وجه: اینجانب " & Trim(Nametarafhesab1) & " گواهی مینمایم مبلغ بحروف " & Trim(MabHorofi) & " بموجب چک شماره " & NumberChek1a & " بابت کالا / خدمات مشروحه بالا دریافت نموده ام")

            Else
                ' Wording for the path where FlagSanadH is False: no cheque number, and the name
                ' is the first cell of DtSerch, the name_hv of the last TestTankhah row found.
                VagheZekr = Trim("  گواهی تنخواه گردان : اینجانب " & Trim(DtSerch.Rows(0)(0).ToString) & " گواهی مینمایم مبلغ بحروف " & Trim(MabHorofi) & " بابت کالا / خدمات مشروحه بالا هزینه نموده ام")

            End If

            If FlagSanadH OrElse DtSerch.Rows.Count > 0 Then
                Dim rp As Sanade_hazinehSh3B
                rp = New Sanade_hazinehSh3B
                ' chap_samat is True only for the duration of rep_set.seting, so that call sees it
                ' set and the code after it sees it cleared.
                chap_samat = True
                rep_set.seting(rp)
                chap_samat = False

                ' name_shercat, name_sh, name_b and ChapDarvaghSanadHazine come from outside this
                ' method; the remaining parameters are the values built above.
                rp.SetParameterValue("name_shahrdari", name_shercat)
                rp.SetParameterValue("tahod", VagheZekr)
                rp.SetParameterValue("MabHorofi", MabHorofi)
                rp.SetParameterValue("MabHorofi2", MabHorofi2)
                rp.SetParameterValue("MabHorofi3", MabHorofi3)
                rp.SetParameterValue("ChapDarvaghSanadHazine", ChapDarvaghSanadHazine)

                ' A cheque number of "0" means there is none, and the voucher prints a blank.
                If NumberChek1a = "0" Then
                    NumberChek1a = ""
                End If

                If NumberChek2a = "0" Then
                    NumberChek2a = ""
                End If
                If NumberChek3a = "0" Then
                    NumberChek3a = ""
                End If
                ' Cheque numbers for slots 1 to 3; slots that were never filled send empty
                ' strings.
                rp.SetParameterValue("ShomareChek", NumberChek1a.ToString.Trim)
                rp.SetParameterValue("ShomareChek2", NumberChek2a.ToString.Trim)
                rp.SetParameterValue("ShomareChek3", NumberChek3a.ToString.Trim)

                ' Payee names per slot; on the fallback path these are grid column 3 values.
                rp.SetParameterValue("Darvagh", Nametarafhesab1)
                rp.SetParameterValue("Darvagh2", Nametarafhesab2)
                rp.SetParameterValue("Darvagh3", Nametarafhesab3)
                rp.SetParameterValue("namef", name_sh)
                rp.SetParameterValue("nameb", name_b)
                ' h and m parameters pair up by number. Each parameter is set by name, so the
                ' order of the calls does not matter.
                rp.SetParameterValue("h1", NameH1)
                rp.SetParameterValue("h2", NameH2)
                rp.SetParameterValue("h3", NameH3)
                rp.SetParameterValue("h4", NameH4)
                rp.SetParameterValue("h5", NameH5)
                rp.SetParameterValue("h6", NameH6)
                rp.SetParameterValue("h7", NameH7)
                rp.SetParameterValue("h8", NameH8)
                rp.SetParameterValue("h9", NameH9)
                rp.SetParameterValue("h10", NameH10)
                rp.SetParameterValue("h12", NameH12)
                rp.SetParameterValue("h11", NameH11)
                ' adres carries slot 1's address, with the phone appended when present.
                rp.SetParameterValue("adres", Adrestarafhesab)
                rp.SetParameterValue("m1", ShomSanadH1)
                rp.SetParameterValue("m2", ShomSanadH2)
                rp.SetParameterValue("m3", ShomSanadH3)
                rp.SetParameterValue("m4", ShomSanadH4)
                rp.SetParameterValue("m5", ShomSanadH5)
                rp.SetParameterValue("m6", ShomSanadH6)
                rp.SetParameterValue("m7", ShomSanadH7)
                rp.SetParameterValue("m8", ShomSanadH8)
                rp.SetParameterValue("m9", ShomSanadH9)
                rp.SetParameterValue("m10", ShomSanadH10)
                rp.SetParameterValue("m11", ShomSanadH11)
                rp.SetParameterValue("m12", ShomSanadH12)

                ' jm1 and jm2 take the trimmed text of TextBox5 and TextBox4.
                rp.SetParameterValue("jm1", Trim(TextBox5.Text))
                rp.SetParameterValue("jm2", Trim(TextBox4.Text))


                ' A linked-account name of "0" is sent blank, like the cheque numbers.
                If ShomH1 = "0" Then
                    ShomH1 = ""
                End If
                If ShomH2 = "0" Then
                    ShomH2 = ""
                End If
                If ShomH3 = "0" Then
                    ShomH3 = ""
                End If
                rp.SetParameterValue("shhesab", ShomH1)
                rp.SetParameterValue("shhesab2", ShomH2)
                rp.SetParameterValue("shhesab3", ShomH3)


                Dim DTa As DataTable
                DTa = New DataTable
                ' Attached-document descriptions for this voucher under the same code filters, in
                ' order of r.
                DTa = objDbfunctions.FunQry(" select  Sharh  from sanadmadarekpayvast where code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & _
                                            " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by r ", ClsFunction.DataType.DataTable)
                t2 = 0
                If DTa.Rows.Count > 0 Then
                    Dim Sharh1a As String
                    Sharh1a = ""
                    Dim Sharh2 As String
                    Sharh2 = ""
                    Dim Sharh3 As String
                    Sharh3 = ""
                    Dim Sharh4 As String
                    Sharh4 = ""
                    Dim Sharh5 As String
                    Sharh5 = ""
                    Dim Sharh6 As String
                    Sharh6 = ""
                    Dim Sharh7 As String
                    Sharh7 = ""
                    Dim Sharh8 As String
                    Sharh8 = ""

                    ' Up to the first eight descriptions are joined with " - " into p1. Each later
                    ' test rebuilds the whole string with one more item, so the highest satisfied
                    ' count wins. Example: rows "a", "b", "c" give p1 = "a - b - c", and rows
                    ' after the eighth are left out. p2 to p8 are always sent empty.
                    If DTa.Rows.Count >= 1 Then
                        Sharh1a = DTa.Rows(0)(0).ToString.Trim()
                    End If
                    If DTa.Rows.Count >= 2 Then
                        Sharh1a = DTa.Rows(0)(0).ToString.Trim() & " - " & DTa.Rows(1)(0).ToString.Trim()
                    End If
                    If DTa.Rows.Count >= 3 Then
                        Sharh1a = DTa.Rows(0)(0).ToString.Trim() & " - " & DTa.Rows(1)(0).ToString.Trim() & " - " & DTa.Rows(2)(0).ToString.Trim()
                    End If
                    If DTa.Rows.Count >= 4 Then
                        Sharh1a = DTa.Rows(0)(0).ToString.Trim() & " - " & DTa.Rows(1)(0).ToString.Trim() & " - " & DTa.Rows(2)(0).ToString.Trim() & " - " & DTa.Rows(3)(0).ToString.Trim()
                    End If
                    If DTa.Rows.Count >= 5 Then
                        Sharh1a = DTa.Rows(0)(0).ToString.Trim() & " - " & DTa.Rows(1)(0).ToString.Trim() & " - " & DTa.Rows(2)(0).ToString.Trim() & " - " & DTa.Rows(3)(0).ToString.Trim() & " - " & DTa.Rows(4)(0).ToString.Trim()
                    End If
                    If DTa.Rows.Count >= 6 Then
                        Sharh1a = DTa.Rows(0)(0).ToString.Trim() & " - " & DTa.Rows(1)(0).ToString.Trim() & " - " & DTa.Rows(2)(0).ToString.Trim() & " - " & DTa.Rows(3)(0).ToString.Trim() & " - " & DTa.Rows(4)(0).ToString.Trim() & " - " & DTa.Rows(5)(0).ToString.Trim()
                    End If
                    If DTa.Rows.Count >= 7 Then
                        Sharh1a = DTa.Rows(0)(0).ToString.Trim() & " - " & DTa.Rows(1)(0).ToString.Trim() & " - " & DTa.Rows(2)(0).ToString.Trim() & " - " & DTa.Rows(3)(0).ToString.Trim() & " - " & DTa.Rows(4)(0).ToString.Trim() & " - " & DTa.Rows(5)(0).ToString.Trim() & " - " & DTa.Rows(6)(0).ToString.Trim()
                    End If
                    If DTa.Rows.Count >= 8 Then
                        Sharh1a = DTa.Rows(0)(0).ToString.Trim() & " - " & DTa.Rows(1)(0).ToString.Trim() & " - " & DTa.Rows(2)(0).ToString.Trim() & " - " & DTa.Rows(3)(0).ToString.Trim() & " - " & DTa.Rows(4)(0).ToString.Trim() & " - " & DTa.Rows(5)(0).ToString.Trim() & " - " & DTa.Rows(6)(0).ToString.Trim() & " - " & DTa.Rows(7)(0).ToString.Trim()
                    End If
                    rp.SetParameterValue("p1", Sharh1a)
                    rp.SetParameterValue("p2", Sharh2)
                    rp.SetParameterValue("p3", Sharh3)
                    rp.SetParameterValue("p4", Sharh4)
                    rp.SetParameterValue("p5", Sharh5)
                    rp.SetParameterValue("p6", Sharh6)
                    rp.SetParameterValue("p7", Sharh7)
                    rp.SetParameterValue("p8", Sharh8)
                Else
                    ' No attachments: all eight parameters are set to empty strings.
                    rp.SetParameterValue("p1", "")
                    rp.SetParameterValue("p2", "")
                    rp.SetParameterValue("p3", "")
                    rp.SetParameterValue("p4", "")
                    rp.SetParameterValue("p5", "")
                    rp.SetParameterValue("p6", "")
                    rp.SetParameterValue("p7", "")
                    rp.SetParameterValue("p8", "")
                End If

                Dim selectionFormula11 As String
                selectionFormula11 = ""
                ' Collects column 17 of every ticked row into a comma list. Example: ticked r
                ' values 5 and 7 become " and {sanad_kol.r} in [5,7]". With nothing ticked the
                ' clause stays empty, and the report takes every record of the voucher.
                For j As Integer = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(j).Cells(18).Value = True Then
                        selectionFormula11 = selectionFormula11 & DataGridView1.Rows(j).Cells(17).Value.ToString & ","
                    End If
                Next
                If selectionFormula11 <> "" Then
                    If selectionFormula11.Last = "," Then
                        selectionFormula11 = selectionFormula11.Trim.Substring(0, selectionFormula11.Length - 1)
                    End If
                    selectionFormula11 = "[" & selectionFormula11
                    selectionFormula11 = selectionFormula11 & "]"
                    selectionFormula11 = "  and {sanad_kol.r} in " & selectionFormula11
                End If
                ' Crystal record filter on fiscal year, voucher number and the five code fields,
                ' plus the optional r list built above.
                rp.RecordSelectionFormula = "{sanad_kol.salmali}=" & Trim(id_salmali) & " and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'" & selectionFormula11

                Form_gozaresh.CrystalReportViewer1.ReportSource = rp
                If ChapMostagim = True Then
                    ' One collated copy of pages 1 through 100000, which in practice covers the
                    ' whole report.
                    rp.PrintToPrinter(1, True, 1, 100000)
                Else
                    Form_gozaresh.ShowDialog()
                End If
                ' The report is detached from the shared viewer before Close and Dispose, so
                ' Form_gozaresh does not keep pointing at a disposed document.
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                rp.Close()
                rp.Dispose()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal. Nothing becomes
    ''' an empty string. Example: ab'c becomes ab''c.
    ''' </summary>
    Private Function QuoteLiteral(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

End Class
