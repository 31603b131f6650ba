' Prints or previews an expense voucher for the voucher number in TextBox1, reading DataGridView1
' and running lookups filtered by the fiscal year id_salmali and the form-level code_a, code_sh,
' code_b, code_da and code_dy values. Two passes first pick up to three cheque-paying credit rows
' and fill three parallel slots with a cheque number, amount, payee, address and linked-account
' name. When neither pass finds a row, the code falls back to petty-cash rows. Every grid row is
' then filed into ten debit and ten credit account slots, the slot amounts are turned into text
' through Three and Adad, and the attachment descriptions are joined. When a cheque row was found,
' all of this goes as parameters to a Sanade_hazinehDeh7B report that is printed directly or shown
' in Form_gozaresh. Option Compare Text makes the file's string tests, such as the "0" and ","
' comparisons, text comparisons.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form
#Region "سند هزینه  7 دهمی"
    ''' <summary>
    ''' The voucher must be registered, shown by CheckBox2 being ticked; otherwise an error message
    ''' appears and the method returns before any query runs. ChapMostagim True sends the report
    ''' straight to the printer, and False shows it in Form_gozaresh. The method returns nothing.
    ''' Its effects are the report, the error message, and TextBoxX2, whose text is overwritten as
    ''' scratch space while amounts are converted.
    ''' </summary>
    Private Sub SanadHazine7Deh(ByVal ChapMostagim As Boolean)
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If

        ' Becomes 1 when at least one grid row is ticked in column 18. From then on both cheque
        ' passes and the fallback accept only ticked rows, so ticking lets the user choose which
        ' lines fill the three slots. With no ticks, every row is a candidate.
        Dim RowChekShode As Integer = 0


        For x1 As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(x1).Cells(18).Value = True Then ' چک شده در ستون 18 ذخیره میشود
                RowChekShode = 1
                ' One ticked row is enough to switch modes, so the scan stops at the first one it
                ' finds.
                Exit For
            End If
        Next

        ' Display addresses for the three slots, each built from the payee record's address and
        ' telephone. They stay empty for any slot that no pass reaches.
        Dim adres As String = ""
        Dim adres2 As String = ""
        Dim adres3 As String = ""

        ' chek is set only by the cheque passes. The fallback runs only while it is False and
        ' leaves it False. It chooses the cheque or petty-cash wording of the certificate and is
        ' the final gate for building the report.
        Dim chek As Boolean = False
        ' In the cheque passes dt_darvagh holds the payee lookup of the latest accepted row; in
        ' the fallback it holds the name_hv lookup of the latest accepted row. It starts as an
        ' empty table, and the print guard and the petty-cash certificate both read its first row.
        Dim dt_darvagh As New DataTable
        Dim dt_ch1 As New DataTable

        ' The slot variables come in threes. namedarvog, nameh, mabtanbl, mbalag and adres belong
        ' to slot 1, and the versions ending in 2 and 3 belong to slots 2 and 3. The exception is
        ' the cheque numbers of slots 2 and 3, which are kept in sharh and Sharh3.
        Dim namedarvog As String = ""
        Dim nameh As String = ""
        Dim mabtanbl As String = ""
        Dim sharh As String = ""
        Dim Sharh3 As String = ""
        Dim namedarvog2 As String = ""
        Dim nameh2 As String = ""
        Dim namedarvog3 As String = ""
        Dim nameh3 As String = ""

        ' slot counts the rows accepted by the current pass. It returns to 0 when a pass fills its
        ' third slot, and again before the next pass starts.
        Dim slot As Integer = 0

        ' Slot amounts are read from the credit column 5. mbalag must end up positive for anything
        ' to print, while mbalag2 and mbalag3 are converted to text only when positive.
        Dim mbalag As Decimal = 0
        Dim mbalag2 As Decimal = 0
        Dim mbalag3 As Decimal = 0


        ' With an empty grid both cheque passes are skipped, chek stays False and the fallback
        ' loop runs zero times. dt_darvagh then stays the empty table, so the print guard further
        ' down lets nothing through.
        If DataGridView1.Rows.Count > 0 Then

            For ii As Integer = 0 To DataGridView1.Rows.Count - 1
                ' شرط های سند لیبل =شهردار-ک و امور و بستانکار و چک شده

                If RowChekShode = 0 Then
                    ' A row qualifies when its credit in column 5 is positive, TestShartBankR
                    ' accepts its index and column 12 is ticked. VB And does not short-circuit, so
                    ' all three tests run for every row, including the CDec of column 5 and the
                    ' TestShartBankR call. Column 5 must therefore hold text that CDec can parse.
                    If CDec(DataGridView1.Rows(ii).Cells(5).Value.ToString) > 0 And TestShartBankR(ii) = True And DataGridView1.Rows(ii).Cells(12).Value = True Then
                        slot = slot + 1

                        ' Fetches the linked-account name name_hv for the row's account codes.
                        ' Columns 7, 8, 9, 10 and 15 supply code_g, code_k, code_m, code_t and
                        ' code_t2, and columns 13 and 14 supply code_groh and code_zirgroh. Val
                        ' turns each cell into a number, so blank or non-numeric text becomes 0 in
                        ' the query.
                        dt_ch1 = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali &
                                            " and code_g=" & Val(DataGridView1.Rows(ii).Cells(7).Value.ToString) & "  and code_k=" &
                                            Val(DataGridView1.Rows(ii).Cells(8).Value.ToString) & "  and code_m=" &
                                            Val(DataGridView1.Rows(ii).Cells(9).Value.ToString) & "  and code_t=" &
                                            Val(DataGridView1.Rows(ii).Cells(10).Value.ToString) & "   and code_t2=" &
                                            Val(DataGridView1.Rows(ii).Cells(15).Value.ToString) & "  and code_groh=" &
                                            Val(DataGridView1.Rows(ii).Cells(13).Value.ToString) & "  and code_zirgroh=" &
                                            Val(DataGridView1.Rows(ii).Cells(14).Value.ToString) & "     and code_a='" & code_a &
                                                        "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                        ' When the lookup finds nothing, the slot's namedarvog variable keeps
                        ' whatever an earlier pass stored in it. When it finds several rows, only
                        ' the first one is used.
                        If dt_ch1.Rows.Count > 0 Then
                            If slot = 1 Then
                                namedarvog = Trim(dt_ch1.Rows(0).Item(0).ToString)
                            End If
                            If slot = 2 Then
                                namedarvog2 = Trim(dt_ch1.Rows(0).Item(0).ToString)
                            End If
                            If slot = 3 Then
                                namedarvog3 = Trim(dt_ch1.Rows(0).Item(0).ToString)
                            End If
                        End If

                        ' Payee name, telephone and address are looked up by the row's r value
                        ' (column 17) and the voucher number. When no moshakashat_chek_k record
                        ' exists, a placeholder row keeps the Rows(0) reads below working.
                        dt_darvagh = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(ii).Cells(17).Value.ToString) &
                             " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt_darvagh.Rows.Count < 1 Then
                            dt_darvagh.Rows.Add("", DBNull.Value, "")
                        End If

                        ' slot counts matched rows, and each count owns one slot: 1 fills the
                        ' unsuffixed variables, 2 the "2" ones, 3 the "3" ones.
                        If slot = 1 Then
                            ' The cheque number cell is kept as text. For example, "00123" stays
                            ' "00123", and an empty cell becomes "", which prints as blank.
                            mabtanbl = Trim(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                            ' Val reads the leading number of the cell text and CDec makes it a
                            ' Decimal. For example, "1250000" gives 1250000, and text with no
                            ' leading digits gives 0.
                            mbalag = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                            ' The telephone is appended to the address only when there is one. For
                            ' example, Adres "Main St" with Telephone "4455" gives "Main St - تلفن
                            ' : 4455", while a null or blank Telephone leaves just "Main St".
                            If Trim(dt_darvagh.Rows(0).Item(1).ToString) = "" Then
                                adres = Trim(dt_darvagh.Rows(0).Item(2).ToString)
                            Else
                                adres = Trim(dt_darvagh.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt_darvagh.Rows(0).Item(1).ToString)
                            End If

                            nameh = Trim(dt_darvagh.Rows(0).Item(0).ToString)
                        End If


                        If slot = 2 Then
                            ' In slot 2, column 6 goes to sharh, which is later sent to the report
                            ' as the second cheque number, ShomareChek2.
                            sharh = Trim(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                            mbalag2 = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                            If Trim(dt_darvagh.Rows(0).Item(1).ToString) = "" Then
                                adres2 = Trim(dt_darvagh.Rows(0).Item(2).ToString)
                            Else
                                adres2 = Trim(dt_darvagh.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt_darvagh.Rows(0).Item(1).ToString)
                            End If
                            nameh2 = Trim(dt_darvagh.Rows(0).Item(0).ToString)
                        End If

                        If slot = 3 Then
                            Sharh3 = Trim(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                            mbalag3 = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                            If Trim(dt_darvagh.Rows(0).Item(1).ToString) = "" Then
                                adres3 = Trim(dt_darvagh.Rows(0).Item(2).ToString)
                            Else
                                adres3 = Trim(dt_darvagh.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt_darvagh.Rows(0).Item(1).ToString)
                            End If
                            nameh3 = Trim(dt_darvagh.Rows(0).Item(0).ToString)
                        End If
                        ' Once three accepted rows have filled every slot, the counter is reset
                        ' and the loop stops, so any later qualifying row is ignored by this pass.
                        ' With fewer than three matches the loop simply runs out, leaving slot at
                        ' 1 or 2.
                        chek = True
                        If slot = 3 Then
                            slot = 0
                            Exit For
                        End If

                    End If
                End If

                ' Same selection as above, limited to rows ticked in column 18. Only one of the
                ' two If blocks can run for a row, because RowChekShode does not change inside the
                ' loop.
                If RowChekShode = 1 Then

                    ' A ticked row must still have a positive credit, pass TestShartBankR and be
                    ' ticked in column 12. Ticking in column 18 alone does not bring a row into a
                    ' slot.
                    If DataGridView1.Rows(ii).Cells(18).Value = True And CDec(DataGridView1.Rows(ii).Cells(5).Value.ToString) > 0 And TestShartBankR(ii) = True And DataGridView1.Rows(ii).Cells(12).Value = True Then
                        slot = slot + 1

                        dt_ch1 = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali &
                                            " and code_g=" & Val(DataGridView1.Rows(ii).Cells(7).Value.ToString) & "  and code_k=" &
                                            Val(DataGridView1.Rows(ii).Cells(8).Value.ToString) & "  and code_m=" &
                                            Val(DataGridView1.Rows(ii).Cells(9).Value.ToString) & "  and code_t=" &
                                            Val(DataGridView1.Rows(ii).Cells(10).Value.ToString) & "   and code_t2=" &
                                            Val(DataGridView1.Rows(ii).Cells(15).Value.ToString) & "  and code_groh=" &
                                            Val(DataGridView1.Rows(ii).Cells(13).Value.ToString) & "  and code_zirgroh=" &
                                            Val(DataGridView1.Rows(ii).Cells(14).Value.ToString) & "     and code_a='" & code_a &
                                                        "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                        If dt_ch1.Rows.Count > 0 Then
                            If slot = 1 Then
                                namedarvog = Trim(dt_ch1.Rows(0).Item(0).ToString)
                            End If
                            If slot = 2 Then
                                namedarvog2 = Trim(dt_ch1.Rows(0).Item(0).ToString)
                            End If
                            If slot = 3 Then
                                namedarvog3 = Trim(dt_ch1.Rows(0).Item(0).ToString)
                            End If
                        End If

                        dt_darvagh = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(ii).Cells(17).Value.ToString) &
                             " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt_darvagh.Rows.Count < 1 Then
                            dt_darvagh.Rows.Add("", DBNull.Value, "")
                        End If

                        If slot = 1 Then
                            mabtanbl = Trim(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                            mbalag = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                            If Trim(dt_darvagh.Rows(0).Item(1).ToString) = "" Then
                                adres = Trim(dt_darvagh.Rows(0).Item(2).ToString)
                            Else
                                adres = Trim(dt_darvagh.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt_darvagh.Rows(0).Item(1).ToString)
                            End If
                            nameh = Trim(dt_darvagh.Rows(0).Item(0).ToString)
                        End If


                        If slot = 2 Then
                            sharh = Trim(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                            mbalag2 = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                            If Trim(dt_darvagh.Rows(0).Item(1).ToString) = "" Then
                                adres2 = Trim(dt_darvagh.Rows(0).Item(2).ToString)
                            Else
                                adres2 = Trim(dt_darvagh.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt_darvagh.Rows(0).Item(1).ToString)
                            End If
                            nameh2 = Trim(dt_darvagh.Rows(0).Item(0).ToString)
                        End If

                        If slot = 3 Then
                            Sharh3 = Trim(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                            mbalag3 = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                            If Trim(dt_darvagh.Rows(0).Item(1).ToString) = "" Then
                                adres3 = Trim(dt_darvagh.Rows(0).Item(2).ToString)
                            Else
                                adres3 = Trim(dt_darvagh.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt_darvagh.Rows(0).Item(1).ToString)
                            End If
                            nameh3 = Trim(dt_darvagh.Rows(0).Item(0).ToString)
                        End If
                        chek = True
                        If slot = 3 Then
                            slot = 0
                            Exit For
                        End If

                    End If
                End If

            Next

            ' Resets the counter so the second pass fills the slots again starting from slot 1,
            ' whether or not the first pass stopped at three. Values this pass writes replace the
            ' first pass's slot by slot. Slots it does not reach keep the first pass's values.
            slot = 0

            For ii As Integer = 0 To DataGridView1.Rows.Count - 1

                If RowChekShode = 0 Then


                    ' Wider test: a positive credit plus any one of TestShartBankR,
                    ' TestShartTankhah or TestShartPhishPardakht, with column 12 not consulted.
                    ' For example, a row with credit 500 that only TestShartTankhah accepts is
                    ' taken here, although the first pass skipped it.
                    If CDec(DataGridView1.Rows(ii).Cells(5).Value.ToString) > 0 And (TestShartBankR(ii) = True Or TestShartTankhah(ii) = True Or TestShartPhishPardakht(ii) = True) Then
                        slot = slot + 1


                        dt_ch1 = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali &
                                        " and code_g=" & Val(DataGridView1.Rows(ii).Cells(7).Value.ToString) & "  and code_k=" &
                                        Val(DataGridView1.Rows(ii).Cells(8).Value.ToString) & "  and code_m=" &
                                        Val(DataGridView1.Rows(ii).Cells(9).Value.ToString) & "  and code_t=" &
                                        Val(DataGridView1.Rows(ii).Cells(10).Value.ToString) & "   and code_t2=" &
                                        Val(DataGridView1.Rows(ii).Cells(15).Value.ToString) & "  and code_groh=" &
                                        Val(DataGridView1.Rows(ii).Cells(13).Value.ToString) & "  and code_zirgroh=" &
                                        Val(DataGridView1.Rows(ii).Cells(14).Value.ToString) & "     and code_a='" & code_a &
                                                    "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                        If dt_ch1.Rows.Count > 0 Then
                            If slot = 1 Then
                                namedarvog = Trim(dt_ch1.Rows(0).Item(0).ToString)
                            End If
                            If slot = 2 Then
                                namedarvog2 = Trim(dt_ch1.Rows(0).Item(0).ToString)
                            End If
                            If slot = 3 Then
                                namedarvog3 = Trim(dt_ch1.Rows(0).Item(0).ToString)
                            End If
                        End If

                        dt_darvagh = objDbfunctions.FunQry("SELECT  vagh name_m ,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(ii).Cells(17).Value.ToString) &
                             " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        ' When no moshakashat_chek_k record exists, a placeholder row keeps the
                        ' Rows(0) reads below working. Its telephone is empty, so the address
                        ' stays blank and the name stays empty.
                        If dt_darvagh.Rows.Count < 1 Then
                            dt_darvagh.Rows.Add("", DBNull.Value, "")
                        End If

                        If slot = 1 Then
                            mabtanbl = Trim(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                            mbalag = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                            If Trim(dt_darvagh.Rows(0).Item(1).ToString) = "" Then
                                adres = Trim(dt_darvagh.Rows(0).Item(2).ToString)
                            Else
                                adres = Trim(dt_darvagh.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt_darvagh.Rows(0).Item(1).ToString)
                            End If
                            nameh = Trim(dt_darvagh.Rows(0).Item(0).ToString)
                        End If


                        If slot = 2 Then
                            sharh = Trim(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                            mbalag2 = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                            If Trim(dt_darvagh.Rows(0).Item(1).ToString) = "" Then
                                adres2 = Trim(dt_darvagh.Rows(0).Item(2).ToString)
                            Else
                                adres2 = Trim(dt_darvagh.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt_darvagh.Rows(0).Item(1).ToString)
                            End If

                            nameh2 = Trim(dt_darvagh.Rows(0).Item(0).ToString)
                        End If

                        If slot = 3 Then
                            Sharh3 = Trim(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                            mbalag3 = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                            If Trim(dt_darvagh.Rows(0).Item(1).ToString) = "" Then
                                adres3 = Trim(dt_darvagh.Rows(0).Item(2).ToString)
                            Else
                                adres3 = Trim(dt_darvagh.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt_darvagh.Rows(0).Item(1).ToString)
                            End If

                            nameh3 = Trim(dt_darvagh.Rows(0).Item(0).ToString)
                        End If
                        ' Any row accepted in this pass also sets chek, which keeps the petty-cash
                        ' fallback below from running.
                        chek = True
                        If slot = 3 Then
                            slot = 0
                            Exit For
                        End If

                    End If
                End If

                If RowChekShode = 1 Then
                    ' Ticked-row variant of the wider test. A ticked row must still have a
                    ' positive credit and pass one of the three condition functions.
                    If DataGridView1.Rows(ii).Cells(18).Value = True And CDec(DataGridView1.Rows(ii).Cells(5).Value.ToString) > 0 And (TestShartBankR(ii) = True Or TestShartTankhah(ii) = True Or TestShartPhishPardakht(ii) = True) Then
                        slot = slot + 1


                        dt_ch1 = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali &
                                        " and code_g=" & Val(DataGridView1.Rows(ii).Cells(7).Value.ToString) & "  and code_k=" &
                                        Val(DataGridView1.Rows(ii).Cells(8).Value.ToString) & "  and code_m=" &
                                        Val(DataGridView1.Rows(ii).Cells(9).Value.ToString) & "  and code_t=" &
                                        Val(DataGridView1.Rows(ii).Cells(10).Value.ToString) & "   and code_t2=" &
                                        Val(DataGridView1.Rows(ii).Cells(15).Value.ToString) & "  and code_groh=" &
                                        Val(DataGridView1.Rows(ii).Cells(13).Value.ToString) & "  and code_zirgroh=" &
                                        Val(DataGridView1.Rows(ii).Cells(14).Value.ToString) & "     and code_a='" & code_a &
                                                    "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                        If dt_ch1.Rows.Count > 0 Then
                            If slot = 1 Then
                                namedarvog = Trim(dt_ch1.Rows(0).Item(0).ToString)
                            End If
                            If slot = 2 Then
                                namedarvog2 = Trim(dt_ch1.Rows(0).Item(0).ToString)
                            End If
                            If slot = 3 Then
                                namedarvog3 = Trim(dt_ch1.Rows(0).Item(0).ToString)
                            End If
                        End If

                        dt_darvagh = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(ii).Cells(17).Value.ToString) &
                             " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt_darvagh.Rows.Count < 1 Then
                            dt_darvagh.Rows.Add("", DBNull.Value, "")
                        End If

                        If slot = 1 Then
                            mabtanbl = Trim(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                            mbalag = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                            If Trim(dt_darvagh.Rows(0).Item(1).ToString) = "" Then
                                adres = Trim(dt_darvagh.Rows(0).Item(2).ToString)
                            Else
                                adres = Trim(dt_darvagh.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt_darvagh.Rows(0).Item(1).ToString)
                            End If

                            nameh = Trim(dt_darvagh.Rows(0).Item(0).ToString)
                        End If


                        If slot = 2 Then
                            sharh = Trim(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                            mbalag2 = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                            If Trim(dt_darvagh.Rows(0).Item(1).ToString) = "" Then
                                adres2 = Trim(dt_darvagh.Rows(0).Item(2).ToString)
                            Else
                                adres2 = Trim(dt_darvagh.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt_darvagh.Rows(0).Item(1).ToString)
                            End If

                            nameh2 = Trim(dt_darvagh.Rows(0).Item(0).ToString)
                        End If

                        If slot = 3 Then
                            Sharh3 = Trim(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                            mbalag3 = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                            If Trim(dt_darvagh.Rows(0).Item(1).ToString) = "" Then
                                adres3 = Trim(dt_darvagh.Rows(0).Item(2).ToString)
                            Else
                                adres3 = Trim(dt_darvagh.Rows(0).Item(2).ToString) & " - تلفن : " & Trim(dt_darvagh.Rows(0).Item(1).ToString)
                            End If

                            nameh3 = Trim(dt_darvagh.Rows(0).Item(0).ToString)
                        End If
                        chek = True
                        If slot = 3 Then
                            slot = 0
                            Exit For
                        End If

                    End If
                End If

            Next

        End If

        ' Runs only when neither cheque pass accepted a row. It fills the same slots from rows
        ' that TestTankhah accepts and takes the name from grid column 3 instead of the payee
        ' lookup. It leaves chek False, so the petty-cash certificate wording is chosen.
        If chek = False Then
            If DataGridView1.Rows.Count > 0 Then
                slot = 0
                For ii As Integer = 0 To DataGridView1.Rows.Count - 1

                    If RowChekShode = 0 Then
                        If TestTankhah(ii) = True Then

                            ' The linked-account query is stored in dt_darvagh rather than dt_ch1.
                            ' After the loop, dt_darvagh therefore holds the name_hv result for
                            ' the last accepted row. Its row count feeds the print guard, and its
                            ' first value feeds the petty-cash certificate.
                            dt_darvagh = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali &
                                            " and code_g=" & Val(DataGridView1.Rows(ii).Cells(7).Value.ToString) & "  and code_k=" &
                                            Val(DataGridView1.Rows(ii).Cells(8).Value.ToString) & "  and code_m=" &
                                            Val(DataGridView1.Rows(ii).Cells(9).Value.ToString) & "  and code_t=" &
                                            Val(DataGridView1.Rows(ii).Cells(10).Value.ToString) & "   and code_t2=" &
                                            Val(DataGridView1.Rows(ii).Cells(15).Value.ToString) & "  and code_groh=" &
                                            Val(DataGridView1.Rows(ii).Cells(13).Value.ToString) & "  and code_zirgroh=" &
                                            Val(DataGridView1.Rows(ii).Cells(14).Value.ToString) & "     and code_a='" & code_a &
                                                        "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                            ' Here the counter moves after the query rather than before it, but it
                            ' selects the slot the same way: the first accepted row fills slot 1.
                            slot = slot + 1

                            If slot = 1 Then
                                ' Val turns the cell into a Double that is stored as text, so
                                ' leading zeros and non-numeric text are lost. For example,
                                ' "00123" becomes "123" and an empty cell becomes "0".
                                mabtanbl = Val(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                                mbalag = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                                ' The fallback reads the name straight from grid column 3 and
                                ' makes no moshakashat_chek_k lookup, so adres, adres2 and adres3
                                ' stay empty on this path.
                                nameh = Trim(DataGridView1.Rows(ii).Cells(3).Value.ToString)
                            End If

                            If slot = 2 Then
                                sharh = Val(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                                mbalag2 = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                                nameh2 = Trim(DataGridView1.Rows(ii).Cells(3).Value.ToString)
                            End If

                            If slot = 3 Then
                                ' Slots 2 and 3 get the same Val conversion, so sharh and Sharh3
                                ' hold "0" when the cell is empty.
                                Sharh3 = Val(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                                mbalag3 = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                                nameh3 = Trim(DataGridView1.Rows(ii).Cells(3).Value.ToString)
                            End If
                            chek = False
                            ' The fallback keeps the same three-slot cap as the cheque passes.
                            If slot = 3 Then
                                slot = 0
                                Exit For
                            End If

                        End If
                    End If

                    ' Ticked-row variant of the fallback. Column 5 is not tested here, so a slot
                    ' amount can be 0, and the print guard below then rejects it if it lands in
                    ' slot 1.
                    If RowChekShode = 1 Then
                        If DataGridView1.Rows(ii).Cells(18).Value = True And TestTankhah(ii) = True Then

                            dt_darvagh = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali &
                                            " and code_g=" & Val(DataGridView1.Rows(ii).Cells(7).Value.ToString) & "  and code_k=" &
                                            Val(DataGridView1.Rows(ii).Cells(8).Value.ToString) & "  and code_m=" &
                                            Val(DataGridView1.Rows(ii).Cells(9).Value.ToString) & "  and code_t=" &
                                            Val(DataGridView1.Rows(ii).Cells(10).Value.ToString) & "   and code_t2=" &
                                            Val(DataGridView1.Rows(ii).Cells(15).Value.ToString) & "  and code_groh=" &
                                            Val(DataGridView1.Rows(ii).Cells(13).Value.ToString) & "  and code_zirgroh=" &
                                            Val(DataGridView1.Rows(ii).Cells(14).Value.ToString) & "     and code_a='" & code_a &
                                                        "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                            slot = slot + 1

                            If slot = 1 Then
                                mabtanbl = Val(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                                mbalag = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                                nameh = Trim(DataGridView1.Rows(ii).Cells(3).Value.ToString)
                            End If

                            If slot = 2 Then
                                sharh = Val(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                                mbalag2 = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                                nameh2 = Trim(DataGridView1.Rows(ii).Cells(3).Value.ToString)
                            End If

                            If slot = 3 Then
                                Sharh3 = Val(DataGridView1.Rows(ii).Cells(6).Value.ToString)
                                mbalag3 = CDec(Val(DataGridView1.Rows(ii).Cells(5).Value.ToString))
                                nameh3 = Trim(DataGridView1.Rows(ii).Cells(3).Value.ToString)
                            End If
                            chek = False
                            If slot = 3 Then
                                slot = 0
                                Exit For
                            End If

                        End If
                    End If

                Next
            End If
        End If

        ' Guards the whole report stage: dt_darvagh must have a row and the slot 1 amount must be
        ' positive. After a cheque match dt_darvagh always holds at least the placeholder row. In
        ' the fallback it has a row only when the last name_hv lookup found the account. When
        ' nothing matched, it is still the empty table created at the top.
        If dt_darvagh.Rows.Count > 0 And mbalag > 0 Then

            ' Twenty account amount slots. Debit amounts fill slots 1 to 3, 7 to 9 and 13 to 16 in
            ' that order, and credit amounts fill slots 4 to 6, 10 to 12 and 17 to 20. This gives
            ' the report up to ten debit and ten credit lines, sent as m1 to m20.
            Dim adad_hesab1 As Double = 0
            Dim adad_hesab2 As Double = 0
            Dim adad_hesab3 As Double = 0
            Dim adad_hesab4 As Double = 0
            Dim adad_hesab5 As Double = 0
            Dim adad_hesab6 As Double = 0
            Dim adad_hesab7 As Double = 0
            Dim adad_hesab8 As Double = 0
            Dim adad_hesab9 As Double = 0
            Dim adad_hesab10 As Double = 0
            Dim adad_hesab11 As Double = 0
            Dim adad_hesab12 As Double = 0
            Dim adad_hesab13 As Double = 0
            Dim adad_hesab14 As Double = 0
            Dim adad_hesab15 As Double = 0
            Dim adad_hesab16 As Double = 0
            Dim adad_hesab17 As Double = 0
            Dim adad_hesab18 As Double = 0
            Dim adad_hesab19 As Double = 0
            Dim adad_hesab20 As Double = 0


            'پر کردن اسم حساب ها

            Dim s1 As String = ""
            ' Account names paired one-to-one with the amount slots, later sent to the report as
            ' h1 to h20.
            Dim s2 As String = ""
            Dim s3 As String = ""
            Dim s4 As String = ""
            Dim s5 As String = ""
            Dim s6 As String = ""
            Dim s7 As String = ""
            Dim s8 As String = ""
            Dim s9 As String = ""
            Dim s10 As String = ""
            Dim s11 As String = ""
            Dim s12 As String = ""
            ' From s13 on, the initial value is the number 0, which Visual Basic stores as the
            ' text "0". An unfilled slot from 13 to 20 therefore sends "0" to the report, where
            ' slots 1 to 12 send an empty string.
            Dim s13 As String = 0
            Dim s14 As String = 0
            Dim s15 As String = 0
            Dim s16 As String = 0
            Dim s17 As String = 0
            Dim s18 As String = 0
            Dim s19 As String = 0
            Dim s20 As String = 0



            Dim dt_h_vabaste As New DataTable
            ' Unlike the slot passes, this loop takes every grid row, ticked or not. The account
            ' lines therefore list the rows in grid order until ten debit and ten credit places
            ' are used.
            For ii As Integer = 0 To DataGridView1.Rows.Count - 1

                ' Looks up the account name name_h by the row's codes. Here the codes are compared
                ' as quoted text with single quotes doubled, not passed through Val as in the
                ' other lookups, so a code "012" is matched as "012" rather than 12. Rows(0) is
                ' read below without a count check, so each row's codes are expected to find an
                ' account.
                dt_h_vabaste = objDbfunctions.FunQry(" select name_h from serch_hasab where salmali=" & Trim(id_salmali) &
                                            " and code_g='" & Trim(DataGridView1.Rows(ii).Cells(7).Value.ToString).Replace("'", "''") &
                                            "'and code_k='" & Trim(DataGridView1.Rows(ii).Cells(8).Value.ToString).Replace("'", "''") &
                                                    "'and code_m='" & Trim(DataGridView1.Rows(ii).Cells(9).Value.ToString).Replace("'", "''") &
                                            "'and code_t='" & Trim(DataGridView1.Rows(ii).Cells(10).Value.ToString).Replace("'", "''") &
                        "' and code_t2='" & Trim(DataGridView1.Rows(ii).Cells(15).Value.ToString).Replace("'", "''") &
                        "' and code_a='" & code_a &
                        "'  and code_sh='" & code_sh &
                        "' and code_b='" & code_b &
                        "' and code_da='" & code_da &
                        "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)


                ' A row with a positive debit in column 4 goes to the next free debit slot. Every
                ' other row, including one where both column 4 and column 5 are zero, goes to the
                ' credit side and stores its column 5 value.
                If CDec(DataGridView1.Rows(ii).Cells(4).Value.ToString) > 0 Then ' اگر بدهکار است
                    ' A slot counts as free while its amount is still 0, so storing a zero amount
                    ' leaves it free and the next row overwrites its name. Example: debits of 500
                    ' and then 300, followed by a credit of 800, give m1 = 500, m2 = 300 and m4 =
                    ' 800, with their names in h1, h2 and h4.
                    If adad_hesab1 = 0 Then
                        adad_hesab1 = CDec(DataGridView1.Rows(ii).Cells(4).Value.ToString)
                        s1 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim
                    Else
                        If adad_hesab2 = 0 Then
                            adad_hesab2 = CDec(DataGridView1.Rows(ii).Cells(4).Value.ToString)
                            s2 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                        Else
                            If adad_hesab3 = 0 Then
                                adad_hesab3 = CDec(DataGridView1.Rows(ii).Cells(4).Value.ToString)
                                s3 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                            Else


                                ' After slot 3 the debit chain continues at slot 7, skipping the
                                ' credit slots 4 to 6.
                                If adad_hesab7 = 0 Then
                                    adad_hesab7 = CDec(DataGridView1.Rows(ii).Cells(4).Value.ToString)
                                    s7 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                                Else
                                    If adad_hesab8 = 0 Then
                                        adad_hesab8 = CDec(DataGridView1.Rows(ii).Cells(4).Value.ToString)
                                        s8 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                                    Else

                                        If adad_hesab9 = 0 Then
                                            adad_hesab9 = CDec(DataGridView1.Rows(ii).Cells(4).Value.ToString)
                                            s9 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                                        Else
                                            If adad_hesab13 = 0 Then
                                                adad_hesab13 = CDec(DataGridView1.Rows(ii).Cells(4).Value.ToString)
                                                s13 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                                            Else
                                                If adad_hesab14 = 0 Then
                                                    adad_hesab14 = CDec(DataGridView1.Rows(ii).Cells(4).Value.ToString)
                                                    s14 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                                                Else

                                                    If adad_hesab15 = 0 Then
                                                        adad_hesab15 = CDec(DataGridView1.Rows(ii).Cells(4).Value.ToString)
                                                        s15 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                                                    Else
                                                        ' Slot 16 is the tenth debit place. An eleventh
                                                        ' debit row finds no free slot and is left off the
                                                        ' report.
                                                        If adad_hesab16 = 0 Then
                                                            adad_hesab16 = CDec(DataGridView1.Rows(ii).Cells(4).Value.ToString)
                                                            s16 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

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
                    ' The credit chain runs through slots 4, 5 and 6, then 10, 11 and 12, then 17
                    ' to 20.
                    If adad_hesab4 = 0 Then
                        adad_hesab4 = CDec(DataGridView1.Rows(ii).Cells(5).Value.ToString)
                        s4 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                    Else
                        If adad_hesab5 = 0 Then
                            adad_hesab5 = CDec(DataGridView1.Rows(ii).Cells(5).Value.ToString)
                            s5 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                        Else

                            If adad_hesab6 = 0 Then
                                adad_hesab6 = CDec(DataGridView1.Rows(ii).Cells(5).Value.ToString)
                                s6 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                            Else

                                If adad_hesab10 = 0 Then
                                    adad_hesab10 = CDec(DataGridView1.Rows(ii).Cells(5).Value.ToString)
                                    s10 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                                Else

                                    If adad_hesab11 = 0 Then
                                        adad_hesab11 = CDec(DataGridView1.Rows(ii).Cells(5).Value.ToString)
                                        s11 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                                    Else

                                        If adad_hesab12 = 0 Then
                                            adad_hesab12 = CDec(DataGridView1.Rows(ii).Cells(5).Value.ToString)
                                            s12 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                                        Else

                                            If adad_hesab17 = 0 Then
                                                adad_hesab17 = CDec(DataGridView1.Rows(ii).Cells(5).Value.ToString)
                                                s17 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                                            Else
                                                If adad_hesab18 = 0 Then
                                                    adad_hesab18 = CDec(DataGridView1.Rows(ii).Cells(5).Value.ToString)
                                                    s18 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                                                Else
                                                    If adad_hesab19 = 0 Then
                                                        adad_hesab19 = CDec(DataGridView1.Rows(ii).Cells(5).Value.ToString)
                                                        s19 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

                                                    Else
                                                        ' Slot 20 is the tenth credit place, and any later
                                                        ' credit rows are left off the report.
                                                        If adad_hesab20 = 0 Then
                                                            adad_hesab20 = CDec(DataGridView1.Rows(ii).Cells(5).Value.ToString)
                                                            s20 = dt_h_vabaste.Rows(0).Item(0).ToString.Trim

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
            ' TextBoxX2 is used as scratch text for the amount-to-text steps. The Decimal is
            ' converted to its string form, so 1250500 becomes "1250500". After the three
            ' conversions the box holds the last positive amount that was converted.
            TextBoxX2.Text = mbalag

            ' Text forms of mbalag, mbalag2 and mbalag3 are built below. tahod is the certificate
            ' sentence composed from slot 1.
            Dim MabHorofi As String = ""
            Dim MabHorofi2 As String = ""
            Dim MabHorofi3 As String = ""
            Dim tahod As String = ""


            ' Amounts longer than three characters are split in two. Everything except the last
            ' three digits is padded back with "000" and passed to Adad, and the last three digits
            ' are passed to Three. Example: "1250500" gives Adad("1250000") joined by " و " to
            ' Three("500"), followed by " ریال".
            If Len(Trim(TextBoxX2.Text)) > 3 Then
                ' When Three returns blank text for the last three digits, the " و " joiner and
                ' that part are dropped, leaving only Adad's result followed by " ریال".
                If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                    MabHorofi = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
                Else
                    MabHorofi = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"
                End If


            Else
                ' Amounts of three characters or fewer go to Three alone. Val first reduces the
                ' text to its number, so "750" passes as "750".
                MabHorofi = Three(Trim(Val(TextBoxX2.Text))) & " ریال"
            End If

            ' The second and third amounts are converted only when positive; otherwise MabHorofi2 and
            ' MabHorofi3 stay empty.
            If mbalag2 > 0 Then
                ' TextBoxX2 is reused for each amount, so its text is set again before each
                ' conversion, and the same split at the last three digits applies.
                TextBoxX2.Text = mbalag2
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

            If mbalag3 > 0 Then
                TextBoxX2.Text = mbalag3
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


            ' The certificate uses the first slot's amount in words, cheque number and payee name.
            ' In the petty-cash case the name comes from dt_darvagh, which holds the result of the
            ' last lookup in the loops above.
            If chek = True Then
                ' The cheque sentence is built before the "0" blanking further down, so it uses
                ' the cheque number exactly as mabtanbl holds it at this point.
                tahod = Trim("  گواهی گیرنده وجه: اینجانب " & Trim(nameh) & " گواهی مینمایم مبلغ بحروف " & Trim(MabHorofi) & " بموجب چک شماره " & mabtanbl & " بابت کالا / خدمات مشروحه بالا دریافت نموده ام")

            Else
                tahod = Trim("  گواهی تنخواه گردان : اینجانب " & Trim(dt_darvagh.Rows(0).Item(0).ToString) & " گواهی مینمایم مبلغ بحروف " & Trim(MabHorofi) & " بابت کالا / خدمات مشروحه بالا هزینه نموده ام")

            End If

            ' Only the cheque path builds the report. When chek is False the method ends here,
            ' without printing or showing anything.
            If chek = True Then
                Dim crp As New Sanade_hazinehDeh7B
                ' chap_samat is raised only for the duration of rep_set.seting. That call sees it
                ' as True, and code that runs after it sees False again.
                chap_samat = True
                rep_set.seting(crp)
                chap_samat = False
                ' The report receives the company name, the certificate text and the three amounts
                ' in text. MabHorofi2 and MabHorofi3 are empty when their slots had no positive
                ' amount.
                crp.SetParameterValue("name_shahrdari", name_shercat)
                crp.SetParameterValue("tahod", tahod)
                crp.SetParameterValue("MabHorofi", MabHorofi)

                crp.SetParameterValue("MabHorofi2", MabHorofi2)
                crp.SetParameterValue("MabHorofi3", MabHorofi3)
                crp.SetParameterValue("ChapDarvaghSanadHazine", ChapDarvaghSanadHazine)


                ' A cheque number of "0" is printed as blank.
                If mabtanbl = "0" Then
                    mabtanbl = ""
                End If

                ' sharh and Sharh3 carry the second and third cheque numbers and get the same "0"
                ' blanking before being sent as ShomareChek2 and ShomareChek3.
                If sharh = "0" Then
                    sharh = ""
                End If

                If Sharh3 = "0" Then
                    Sharh3 = ""
                End If

                crp.SetParameterValue("ShomareChek", mabtanbl.ToString.Trim)
                crp.SetParameterValue("ShomareChek2", sharh.ToString.Trim)
                crp.SetParameterValue("ShomareChek3", Sharh3.ToString.Trim)

                ' Payee names for the three slots. A slot that no pass reached sends an empty
                ' string.
                crp.SetParameterValue("Darvagh", nameh)
                crp.SetParameterValue("Darvagh2", nameh2)
                crp.SetParameterValue("Darvagh3", nameh3)

                crp.SetParameterValue("namef", name_sh)
                crp.SetParameterValue("nameb", name_b)

                ' The h and m parameters are sent in matching pairs: hN is the account name and mN
                ' is the amount from the same slot.
                crp.SetParameterValue("h1", s1)
                crp.SetParameterValue("h2", s2)
                crp.SetParameterValue("h3", s3)
                crp.SetParameterValue("h4", s4)
                crp.SetParameterValue("h5", s5)
                crp.SetParameterValue("h6", s6)
                crp.SetParameterValue("h7", s7)
                crp.SetParameterValue("h8", s8)
                crp.SetParameterValue("h9", s9)
                crp.SetParameterValue("h10", s10)
                crp.SetParameterValue("h12", s12)
                crp.SetParameterValue("h11", s11)

                crp.SetParameterValue("h13", s13)
                crp.SetParameterValue("h14", s14)

                crp.SetParameterValue("h15", s15)
                crp.SetParameterValue("h16", s16)

                crp.SetParameterValue("h17", s17)
                crp.SetParameterValue("h18", s18)
                crp.SetParameterValue("h19", s19)
                crp.SetParameterValue("h20", s20)


                crp.SetParameterValue("adres", adres)

                crp.SetParameterValue("m1", adad_hesab1)
                crp.SetParameterValue("m2", adad_hesab2)
                crp.SetParameterValue("m3", adad_hesab3)
                crp.SetParameterValue("m4", adad_hesab4)
                crp.SetParameterValue("m5", adad_hesab5)
                crp.SetParameterValue("m6", adad_hesab6)
                crp.SetParameterValue("m7", adad_hesab7)
                crp.SetParameterValue("m8", adad_hesab8)
                crp.SetParameterValue("m9", adad_hesab9)
                crp.SetParameterValue("m10", adad_hesab10)

                crp.SetParameterValue("m11", adad_hesab11)
                crp.SetParameterValue("m12", adad_hesab12)

                crp.SetParameterValue("m13", adad_hesab13)
                crp.SetParameterValue("m14", adad_hesab14)
                crp.SetParameterValue("m15", adad_hesab15)
                crp.SetParameterValue("m16", adad_hesab16)
                crp.SetParameterValue("m17", adad_hesab17)
                crp.SetParameterValue("m18", adad_hesab18)
                crp.SetParameterValue("m19", adad_hesab19)
                crp.SetParameterValue("m20", adad_hesab20)

                crp.SetParameterValue("jm1", Trim(TextBox5.Text))
                crp.SetParameterValue("jm2", Trim(TextBox4.Text))

                ' Linked-account names equal to "0" are blanked in the same way as the cheque
                ' numbers before they go to shhesab, shhesab2 and shhesab3.
                If namedarvog = "0" Then
                    namedarvog = ""
                End If

                If namedarvog2 = "0" Then
                    namedarvog2 = ""
                End If

                If namedarvog3 = "0" Then
                    namedarvog3 = ""
                End If

                crp.SetParameterValue("shhesab", namedarvog)
                crp.SetParameterValue("shhesab2", namedarvog2)
                crp.SetParameterValue("shhesab3", namedarvog3)

                Dim dt_shrh As New DataTable

                ' Reads this voucher's attachment descriptions in r order, using the same voucher
                ' number, fiscal year and code filter as the other lookups.
                dt_shrh = objDbfunctions.FunQry(" select  Sharh  from sanadmadarekpayvast where code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by r ", ClsFunction.DataType.DataTable)

                slot = 0


                ' Only p1 ever carries text. Descriptions are joined into it, while p2 to p8 are
                ' sent as empty strings in both branches.
                If dt_shrh.Rows.Count > 0 Then
                    Dim p1 As String = ""
                    Dim p2 As String = ""
                    Dim p3 As String = ""
                    Dim p4 As String = ""
                    Dim p5 As String = ""
                    Dim p6 As String = ""
                    Dim p7 As String = ""
                    Dim p8 As String = ""

                    ' Each test rebuilds p1 from scratch with one more description, so the last
                    ' test that holds wins and at most the first eight rows are used. Example:
                    ' three rows "A", "B" and "C" give p1 = "A - B - C", and a ninth row would be
                    ' ignored.
                    If dt_shrh.Rows.Count >= 1 Then
                        p1 = dt_shrh.Rows(0).Item(0).ToString.Trim
                    End If
                    If dt_shrh.Rows.Count >= 2 Then
                        p1 = dt_shrh.Rows(0).Item(0).ToString.Trim & " - " & dt_shrh.Rows(1).Item(0).ToString.Trim
                    End If
                    If dt_shrh.Rows.Count >= 3 Then
                        p1 = dt_shrh.Rows(0).Item(0).ToString.Trim & " - " & dt_shrh.Rows(1).Item(0).ToString.Trim & " - " & dt_shrh.Rows(2).Item(0).ToString.Trim
                    End If
                    If dt_shrh.Rows.Count >= 4 Then
                        p1 = dt_shrh.Rows(0).Item(0).ToString.Trim & " - " & dt_shrh.Rows(1).Item(0).ToString.Trim & " - " & dt_shrh.Rows(2).Item(0).ToString.Trim & " - " & dt_shrh.Rows(3).Item(0).ToString.Trim
                    End If
                    If dt_shrh.Rows.Count >= 5 Then
                        p1 = dt_shrh.Rows(0).Item(0).ToString.Trim & " - " & dt_shrh.Rows(1).Item(0).ToString.Trim & " - " & dt_shrh.Rows(2).Item(0).ToString.Trim & " - " & dt_shrh.Rows(3).Item(0).ToString.Trim & " - " & dt_shrh.Rows(4).Item(0).ToString.Trim
                    End If
                    If dt_shrh.Rows.Count >= 6 Then
                        p1 = dt_shrh.Rows(0).Item(0).ToString.Trim & " - " & dt_shrh.Rows(1).Item(0).ToString.Trim & " - " & dt_shrh.Rows(2).Item(0).ToString.Trim & " - " & dt_shrh.Rows(3).Item(0).ToString.Trim & " - " & dt_shrh.Rows(4).Item(0).ToString.Trim & " - " & dt_shrh.Rows(5).Item(0).ToString.Trim
                    End If

                    If dt_shrh.Rows.Count >= 7 Then
                        p1 = dt_shrh.Rows(0).Item(0).ToString.Trim & " - " & dt_shrh.Rows(1).Item(0).ToString.Trim & " - " & dt_shrh.Rows(2).Item(0).ToString.Trim & " - " & dt_shrh.Rows(3).Item(0).ToString.Trim & " - " & dt_shrh.Rows(4).Item(0).ToString.Trim & " - " & dt_shrh.Rows(5).Item(0).ToString.Trim & " - " & dt_shrh.Rows(6).Item(0).ToString.Trim
                    End If

                    If dt_shrh.Rows.Count >= 8 Then
                        p1 = dt_shrh.Rows(0).Item(0).ToString.Trim & " - " & dt_shrh.Rows(1).Item(0).ToString.Trim & " - " & dt_shrh.Rows(2).Item(0).ToString.Trim & " - " & dt_shrh.Rows(3).Item(0).ToString.Trim & " - " & dt_shrh.Rows(4).Item(0).ToString.Trim & " - " & dt_shrh.Rows(5).Item(0).ToString.Trim & " - " & dt_shrh.Rows(6).Item(0).ToString.Trim & " - " & dt_shrh.Rows(7).Item(0).ToString.Trim
                    End If


                    crp.SetParameterValue("p1", p1)
                    crp.SetParameterValue("p2", p2)
                    crp.SetParameterValue("p3", p3)
                    crp.SetParameterValue("p4", p4)
                    crp.SetParameterValue("p5", p5)
                    crp.SetParameterValue("p6", p6)
                    crp.SetParameterValue("p7", p7)
                    crp.SetParameterValue("p8", p8)
                Else
                    crp.SetParameterValue("p1", "")
                    crp.SetParameterValue("p2", "")
                    crp.SetParameterValue("p3", "")
                    crp.SetParameterValue("p4", "")
                    crp.SetParameterValue("p5", "")
                    crp.SetParameterValue("p6", "")
                    crp.SetParameterValue("p7", "")
                    crp.SetParameterValue("p8", "")
                End If

                Dim strfacture As String = ""

                ' Collects the r values in column 17 of the ticked rows as a comma list; for
                ' example, rows with r values 5 and 9 give "5,9,". With no ticked row, no r filter
                ' is added and every line of the voucher appears in the report.
                For x4 As Integer = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(x4).Cells(18).Value = True Then
                        strfacture += DataGridView1.Rows(x4).Cells(17).Value.ToString + ","
                    End If
                Next
                If Not strfacture = "" Then

                    ' Drops the trailing comma and wraps the list in square brackets, the Crystal
                    ' Reports array form used with "in". For example, "5,9," becomes "  and
                    ' {sanad_kol.r} in [5,9]".
                    If strfacture.Last = "," Then
                        strfacture = strfacture.Trim.Substring(0, strfacture.Length - 1)

                    End If

                    strfacture = "[" + strfacture
                    strfacture += "]"
                    strfacture = "  and {sanad_kol.r} in " + strfacture
                End If

                ' Limits the sanad_kol records to this fiscal year, voucher number and code
                ' filter, then appends the optional r list built above.
                crp.RecordSelectionFormula = "{sanad_kol.salmali}=" & Trim(id_salmali) & " and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'" &
                    strfacture
                Form_gozaresh.CrystalReportViewer1.ReportSource = crp
                ' ChapMostagim True prints one collated copy of pages 1 to 100000 without showing
                ' anything. False shows Form_gozaresh modally, so execution pauses here until the
                ' viewer is closed.
                If ChapMostagim Then
                    crp.PrintToPrinter(1, True, 1, 100000)
                Else
                    Form_gozaresh.ShowDialog()
                End If
                ' The viewer is detached before the document is closed and disposed, so the shared
                ' Form_gozaresh does not keep a reference to a disposed report.
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                crp.Close()
                crp.Dispose()

            End If

        End If

    End Sub

#End Region
End Class
