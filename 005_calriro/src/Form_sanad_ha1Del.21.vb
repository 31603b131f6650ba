' Builds and prints or previews a Crystal report for the document numbered in TextBox1, from the
' rows of DataGridView1. First it finds one grid row that qualifies as the payment row and takes
' its amount, check number, payee name, address and linked account name from the database. Then it
' fills up to three debit and three credit amount/name slots and renders that amount in words.
' Last it loads the header and document rows into a DataSetSanad, sets the report parameters and
' selection formula, and sends the report to the printer or to Form_gozaresh. Option Compare Text
' makes every string "=" test here, such as the "" and "," checks, a culture-aware text
' comparison.
Option Compare Text
Imports calriro.Form_sanad
Imports calriro.Form_sanad_ha_Visitor
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports Fensaro
Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ChapMostagim True sends the report straight to the printer; False shows it in Form_gozaresh
    ''' as a modal dialog. Several later steps read form-level state: code_a through code_dy,
    ''' id_salmali, NoeMali and id_shercat.
    ''' </summary>
    Private Sub SanadHazine3Deh(ByVal ChapMostagim As Boolean)
        Dim MabHorofi, adress As String
        Dim tah_daryaft, esm_m As String
        Dim sum_bed As Decimal
        Dim i As Integer
        Dim IMADRS As Boolean
        ' Stays empty unless a qualifying row is found; it is later passed to the report and put
        ' into the certification text.
        Dim ShomareChek As String = ""

        ' CheckBox2 must be checked before anything is queried or printed; otherwise the method
        ' shows a message with TextBox1's number and returns.
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " + TextBox1.Text + " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Set to 1 when at least one row has column 18 checked. In that case every search below
        ' only considers checked rows; at 0 every row is eligible.
        Dim TaidChekKol As Integer = 0
        Dim i2 As Integer = 0
        For i2 = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i2).Cells(18).Value = True Then
                TaidChekKol = 1
                Exit For
            End If
        Next
        adress = ""
        IMADRS = False
        tah_daryaft = ""
        ' dt_VaghForAdres starts empty, and its row count serves as the "already found" flag for
        ' all search passes. Once any pass fills it, later passes skip every row.
        Dim daryaftForHesbVagh As New DataTable
        Dim dt_VaghForAdres As New DataTable
        esm_m = ""
        If DataGridView1.Rows.Count > 0 Then
            For i = 0 To DataGridView1.Rows.Count - 1
                If TaidChekKol = 0 Then
                    ' First pass is the strictest. The row needs a positive amount in column 5,
                    ' TestShartBankR must pass, and column 12 must be checked. Only the first
                    ' matching row is used, because of Exit For.
                    If dt_VaghForAdres.Rows.Count < 1 And CDec(DataGridView1.Rows(i).Cells(5).Value.ToString) > 0 And TestShartBankR(i) = True And DataGridView1.Rows(i).Cells(12).Value = True Then
                        ' Looks up the linked account name (name_hv) for this row. Cells 7, 8, 9,
                        ' 10, 15, 13 and 14 are converted with Val, so a blank or non-numeric cell
                        ' becomes 0 in the query.
                        daryaftForHesbVagh = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "     and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
                        If daryaftForHesbVagh.Rows.Count > 0 Then
                            tah_daryaft = Trim(daryaftForHesbVagh.Rows(0)(0).ToString)

                        End If
                        ' Reads the payee name, phone and address for this row, matched by row key
                        ' r (cell 17) and the document number in TextBox1.
                        dt_VaghForAdres = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
                        If dt_VaghForAdres.Rows.Count < 1 Then
                            ' With no matching record, a placeholder row ("", DBNull, "") is
                            ' added. That keeps the Rows(0) reads below valid and also makes the
                            ' count guard stop every later pass.
                            dt_VaghForAdres.Rows.Add("", DBNull.Value, "")
                        End If
                        ShomareChek = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString)
                        ' sum_bed starts at 0 and receives exactly one addition, because every
                        ' pass exits after its first match and the count guard blocks the other
                        ' passes. It therefore ends up equal to column 5 of that one row.
                        sum_bed = Convert.ToDouble(sum_bed) + Val(DataGridView1.Rows(i).Cells(5).Value.ToString)
                        ' Phone appended only when present. For example, address "X" with phone
                        ' "123" becomes "X" followed by the phone label and "123"; with a blank
                        ' phone the result is just "X".
                        If Trim(dt_VaghForAdres.Rows(0)(1).ToString) = "" Then
                            adress = Trim(dt_VaghForAdres.Rows(0)(2).ToString)
                        Else
                            adress = Trim(dt_VaghForAdres.Rows(0)(2).ToString) + " - تلفن : " + Trim(dt_VaghForAdres.Rows(0)(1).ToString)
                        End If
                        esm_m = Trim(dt_VaghForAdres.Rows(0)(0).ToString)
                        ' Marks that a payee row was found; only then is the report printed
                        ' further down.
                        IMADRS = True
                        Exit For
                    End If
                ElseIf TaidChekKol = 1 Then
                    ' Same test as the unchecked case, with the additional requirement that column
                    ' 18 is checked on this row.
                    If DataGridView1.Rows(i).Cells(18).Value = True And dt_VaghForAdres.Rows.Count < 1 And CDec(DataGridView1.Rows(i).Cells(5).Value.ToString) > 0 And TestShartBankR(i) = True And DataGridView1.Rows(i).Cells(12).Value = True Then
                        daryaftForHesbVagh = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "     and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
                        If daryaftForHesbVagh.Rows.Count > 0 Then
                            tah_daryaft = Trim(daryaftForHesbVagh.Rows(0)(0).ToString)

                        End If
                        dt_VaghForAdres = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
                        If dt_VaghForAdres.Rows.Count < 1 Then
                            dt_VaghForAdres.Rows.Add("", DBNull.Value, "")
                        End If
                        ShomareChek = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString)
                        sum_bed = Convert.ToDouble(sum_bed) + Val(DataGridView1.Rows(i).Cells(5).Value.ToString)
                        If Trim(dt_VaghForAdres.Rows(0)(1).ToString) = "" Then
                            adress = Trim(dt_VaghForAdres.Rows(0)(2).ToString)
                        Else
                            adress = Trim(dt_VaghForAdres.Rows(0)(2).ToString) + " - تلفن : " + Trim(dt_VaghForAdres.Rows(0)(1).ToString)
                        End If
                        esm_m = Trim(dt_VaghForAdres.Rows(0)(0).ToString)
                        IMADRS = True
                        Exit For
                    End If

                End If
            Next
        End If
        ' Second, looser pass. It runs only when the first pass found nothing, because of the
        ' Rows.Count < 1 guard. Column 12 is no longer required, and any of TestShartBankR,
        ' TestShartTankhah or TestShartPhishPardakht can qualify the row.
        For index = 0 To DataGridView1.Rows.Count - 1
            If TaidChekKol = 0 Then
                ' VB's And and Or do not short-circuit, so all three test functions and the CDec
                ' of column 5 are evaluated for every row visited.
                If dt_VaghForAdres.Rows.Count < 1 And CDec(DataGridView1.Rows(index).Cells(5).Value.ToString) > 0 And (TestShartBankR(index) Or TestShartTankhah(index) Or TestShartPhishPardakht(index)) Then
                    daryaftForHesbVagh = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(index).Cells(7).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(index).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(index).Cells(9).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(index).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(index).Cells(15).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(index).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(index).Cells(14).Value.ToString) & "     and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
                    If daryaftForHesbVagh.Rows.Count > 0 Then
                        tah_daryaft = Trim(daryaftForHesbVagh.Rows(0)(0).ToString)

                    End If
                    dt_VaghForAdres = objDbfunctions.FunQry("SELECT  vagh name_m ,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(index).Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
                    If dt_VaghForAdres.Rows.Count < 1 Then
                        dt_VaghForAdres.Rows.Add("", DBNull.Value, "")
                    End If
                    ShomareChek = Trim(DataGridView1.Rows(index).Cells(6).Value.ToString)
                    sum_bed = Convert.ToDouble(sum_bed) + Val(DataGridView1.Rows(index).Cells(5).Value.ToString)
                    If Trim(dt_VaghForAdres.Rows(0)(1).ToString) = "" Then
                        adress = Trim(dt_VaghForAdres.Rows(0)(2).ToString)
                    Else
                        adress = Trim(dt_VaghForAdres.Rows(0)(2).ToString) + " - تلفن : " + Trim(dt_VaghForAdres.Rows(0)(1).ToString)
                    End If
                    esm_m = Trim(dt_VaghForAdres.Rows(0)(0).ToString)
                    IMADRS = True
                    Exit For
                End If
            ElseIf TaidChekKol = 1 Then
                If DataGridView1.Rows(index).Cells(18).Value = True And dt_VaghForAdres.Rows.Count < 1 And CDec(DataGridView1.Rows(index).Cells(5).Value.ToString) > 0 And (TestShartBankR(index) Or TestShartTankhah(index) Or TestShartPhishPardakht(index)) Then
                    daryaftForHesbVagh = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(index).Cells(7).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(index).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(index).Cells(9).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(index).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(index).Cells(15).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(index).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(index).Cells(14).Value.ToString) & "     and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
                    If daryaftForHesbVagh.Rows.Count > 0 Then
                        tah_daryaft = Trim(daryaftForHesbVagh.Rows(0)(0).ToString)

                    End If
                    dt_VaghForAdres = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(index).Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
                    If dt_VaghForAdres.Rows.Count < 1 Then
                        dt_VaghForAdres.Rows.Add("", DBNull.Value, "")
                    End If
                    ShomareChek = Trim(DataGridView1.Rows(index).Cells(6).Value.ToString)
                    sum_bed = Convert.ToDouble(sum_bed) + Val(DataGridView1.Rows(index).Cells(5).Value.ToString)
                    If Trim(dt_VaghForAdres.Rows(0)(1).ToString) = "" Then
                        adress = Trim(dt_VaghForAdres.Rows(0)(2).ToString)
                    Else
                        adress = Trim(dt_VaghForAdres.Rows(0)(2).ToString) + " - تلفن : " + Trim(dt_VaghForAdres.Rows(0)(1).ToString)
                    End If
                    esm_m = Trim(dt_VaghForAdres.Rows(0)(0).ToString)
                    IMADRS = True
                    Exit For
                End If


            End If
        Next

        ' Third pass, entered only if neither earlier pass found a row. It looks for the first row
        ' accepted by TestTankhah.
        If IMADRS = False Then

            If DataGridView1.Rows.Count > 0 Then
                For index = 0 To DataGridView1.Rows.Count - 1
                    If TaidChekKol = 0 Then
                        If TestTankhah(index) Then
                            ' The name_hv lookup result replaces dt_VaghForAdres here. If that
                            ' lookup returns no rows, the check at 163 skips the whole report.
                            dt_VaghForAdres = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(index).Cells(7).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(index).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(index).Cells(9).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(index).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(index).Cells(15).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(index).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(index).Cells(14).Value.ToString) & "     and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
                            ShomareChek = Trim(DataGridView1.Rows(index).Cells(6).Value.ToString)
                            sum_bed = Convert.ToDouble(sum_bed) + Val(DataGridView1.Rows(index).Cells(5).Value.ToString)
                            ' In this pass the name comes from grid column 3 rather than from a
                            ' database record.
                            esm_m = Trim(DataGridView1.Rows(index).Cells(3).Value.ToString)
                            ' IMADRS stays False, so the report block under the IMADRS = True test
                            ' is not entered for a row found in this pass.
                            IMADRS = False
                            Exit For
                        End If
                    ElseIf TaidChekKol = 1 Then
                        If DataGridView1.Rows(index).Cells(18).Value = True And TestTankhah(index) Then
                            dt_VaghForAdres = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(index).Cells(7).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(index).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(index).Cells(9).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(index).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(index).Cells(15).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(index).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(index).Cells(14).Value.ToString) & "     and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
                            ShomareChek = Trim(DataGridView1.Rows(index).Cells(6).Value.ToString)
                            sum_bed = Convert.ToDouble(sum_bed) + Val(DataGridView1.Rows(index).Cells(5).Value.ToString)
                            esm_m = Trim(DataGridView1.Rows(index).Cells(3).Value.ToString)
                            IMADRS = False
                            Exit For
                        End If
                    End If
                Next
            End If
        End If
        ' Continues only when a source row exists and the chosen amount is positive. An amount of
        ' 0 or less produces no output and no message.
        If dt_VaghForAdres.Rows.Count > 0 And sum_bed > 0 Then

            ' Six amount/name slots. hesb1–hesb3 take column 4 of rows whose column 4 is positive,
            ' and hesb4–hesb6 take column 5 of the other rows, each filling the first slot still
            ' at 0. Rows beyond three of a kind are ignored.
            Dim hesb1 As Double = 0
            Dim hesb2 As Double = 0
            Dim hesb3 As Double = 0
            Dim hesb4 As Double = 0
            Dim hesb5 As Double = 0
            Dim hesb6 As Double = 0
            Dim ph1 As String = ""
            Dim ph2 As String = ""
            Dim ph3 As String = ""
            Dim ph4 As String = ""
            Dim ph5 As String = ""
            Dim ph6 As String = ""
            Dim namesh_dt As New DataTable
            For i = 0 To DataGridView1.Rows.Count - 1
                ' Account name for this row. Here the codes are quoted as text with quotes
                ' doubled, unlike the Val-based numeric form used above. The slot assignments read
                ' Rows(0) of this result.
                namesh_dt = objDbfunctions.FunQry(" select name_h from serch_hasab where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(7).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(8).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(9).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(10).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "' and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'", ClsFunction.DataType.DataTable)
                If CDec(DataGridView1.Rows(i).Cells(4).Value.ToString) > 0 Then
                    If hesb1 = 0 Then
                        hesb1 = CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)
                        ph1 = namesh_dt.Rows(0)(0).ToString.Trim
                    ElseIf hesb2 = 0 Then
                        hesb2 = CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)
                        ph2 = namesh_dt.Rows(0)(0).ToString.Trim
                    ElseIf hesb3 = 0 Then
                        hesb3 = CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)
                        ph3 = namesh_dt.Rows(0)(0).ToString.Trim
                    End If
                Else
                    ' A credit slot whose column 5 is 0 stays at 0, so the next credit row
                    ' overwrites that slot.
                    If hesb4 = 0 Then
                        hesb4 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)
                        ph4 = namesh_dt.Rows(0)(0).ToString.Trim
                    ElseIf hesb5 = 0 Then
                        hesb5 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)
                        ph5 = namesh_dt.Rows(0)(0).ToString.Trim
                    ElseIf hesb6 = 0 Then
                        hesb6 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)
                        ph6 = namesh_dt.Rows(0)(0).ToString.Trim
                    End If
                End If
            Next

            MabHorofi = ""
            Dim Esmvagh As String = ""
            Dim adress_Girande As String = ""
            Dim sharh As String = ""
            ' The decimal amount is turned into text through this text box so it can be split into
            ' digit groups for the wording below.
            TextBoxX2.Text = sum_bed

            ' Amount in words. For 1250375, the last three digits "375" go to Three, and the rest
            ' becomes "1250" & "000" = "1250000" for Adad, joined with the conjunction. For
            ' 1250000, Three("000") is blank, so only the Adad part is used. Amounts of three
            ' digits or fewer go through Three alone.
            If Len(Trim(TextBoxX2.Text)) > 3 Then
                If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                    MabHorofi = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " ریال"
                Else
                    MabHorofi = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) & " ریال"
                End If
            Else
                MabHorofi = Three(Trim(Val(TextBoxX2.Text))) & " ریال"
            End If
            ' Picks the certification sentence. The IMADRS form names the payee from
            ' dt_VaghForAdres and includes ShomareChek; the other form omits the check number.
            If IMADRS = True Then
                sharh = "  گواهی گیرنده وجه: اینجانب " & Trim(dt_VaghForAdres.Rows(0)(0).ToString) & " گواهی مینمایم مبلغ بحروف " & Trim(MabHorofi) & " بموجب چک شماره " & ShomareChek & " بابت کالا / خدمات مشروحه بالا دریافت نموده ام"
                sharh = Trim(sharh)
            Else
                sharh = "  گواهی تنخواه گردان : اینجانب " & Trim(dt_VaghForAdres.Rows(0)(0).ToString) & " گواهی مینمایم مبلغ بحروف " & Trim(MabHorofi) & " بابت کالا / خدمات مشروحه بالا هزینه نموده ام"
                sharh = Trim(sharh)
            End If
            ' The report is created, filled and output only when the payee search succeeded.
            If IMADRS = True Then
                Dim rr_hazineh As New Sanade_hazinehDeh3
                Try

                    ' Open failures are ignored here. The header Fill below is wrapped the same way,
                    ' while a failure to load the voucher rows ends the method with a message.
                    If Fensaro.set_data.con.State = ConnectionState.Closed Then
                        Fensaro.set_data.con.Open()
                    End If
                Catch ee As Exception

                End Try

                ' Typed dataset bound to the report; its dehyari and sanad_kol tables are filled
                ' below.
                Dim dsgozaresh As New DataSetSanad
                Dim com2 As SqlDataAdapter
                ' Header source depends on NoeMali. For any value but 3, a single synthetic
                ' dehyari row is built from the shercat row with id_shercat on con_Sys. Its
                ' location codes are the literal 0 and its contact fields are blank, so only arm
                ' comes from the table.
                If NoeMali <> 3 Then

                    com2 = New SqlDataAdapter("select '" & 0 & _
                                                             "         ' as   code_a, " & " '" & 0 & _
                                                             "         ' as code_sh, '" & 0 & _
                                                             "         ' as  code_b, '" & 0 & _
                                                             "         ' as  code_da, '" & 0 & _
                                                             "         ' as  code_dy,'' as  name_dy, '' as code_posty, '' as tel, '' as fax,'' as  adress, arm,cast('1' as bit) as   codeing_p,cast('1' as bit) as   sabt,'1' as   ShowArm, '0' as  Daraje from  shercat  where   id=@id  ", Fensaro.set_data.con_Sys)
                    com2.SelectCommand.Parameters.AddWithValue("@id", CStr(id_shercat))
                    Dim dt As New DataTable
                    Try

                        ' A failure here is swallowed and leaves the dehyari table empty.
                        com2.Fill(dsgozaresh.Tables("dehyari"))
                    Catch ex As Exception

                    End Try
                Else

                    ' For NoeMali 3 the real dehyari record for the current five location codes is
                    ' used, read through con.
                    Dim com_dehyari As New SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
                    com_dehyari.SelectCommand.Parameters.AddWithValue("@code_a", code_a & "")
                    com_dehyari.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh & "")
                    com_dehyari.SelectCommand.Parameters.AddWithValue("@code_b", code_b & "")
                    com_dehyari.SelectCommand.Parameters.AddWithValue("@code_da", code_da & "")
                    com_dehyari.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy & "")
                    Dim dt_dehyari As New DataTable
                    Try

                        com_dehyari.Fill(dsgozaresh.Tables("dehyari"))
                    Catch ex As Exception

                    End Try

                End If
                ' Loads the document rows for the current fiscal year, document number and
                ' location codes. Unlike the header, a failure here is reported and ends the
                ' method after releasing the report.
                Dim com As New SqlDataAdapter(" select  * from  sanad_kol  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
                ' Val makes a non-numeric TextBox1 value become "0", so no rows match.
                com.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
                com.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
                com.SelectCommand.Parameters.AddWithValue("@code_a", code_a & "")
                com.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh & "")
                com.SelectCommand.Parameters.AddWithValue("@code_b", code_b & "")
                com.SelectCommand.Parameters.AddWithValue("@code_da", code_da & "")
                com.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy & "")
                Dim dts As New DataTable
                Try
                    com.Fill(dsgozaresh.Tables("sanad_kol"))
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    rr_hazineh.Close()
                    rr_hazineh.Dispose()
                    Exit Sub
                End Try

                ' The data source must be set before the parameters and selection formula are
                ' assigned.
                rr_hazineh.SetDataSource(dsgozaresh)

                ' chap_samat is raised only for the duration of seting, so that call sees it True
                ' and later code sees it False.
                chap_samat = True
                seting(rr_hazineh)
                chap_samat = False

                ' Every parameter name used here must exist in the Sanade_hazinehDeh3 report
                ' definition, or SetParameterValue fails.
                rr_hazineh.SetParameterValue("name_shahrdari", name_shercat)

                rr_hazineh.SetParameterValue("tahod", sharh)
                rr_hazineh.SetParameterValue("MabHorofi", MabHorofi)
                rr_hazineh.SetParameterValue("ShomareChek", ShomareChek.ToString.Trim)
                rr_hazineh.SetParameterValue("Darvagh", esm_m)
                rr_hazineh.SetParameterValue("ChapDarvaghSanadHazine", ChapDarvaghSanadHazine)
                rr_hazineh.SetParameterValue("namef", name_sh)
                rr_hazineh.SetParameterValue("nameb", name_b)
                rr_hazineh.SetParameterValue("h1", ph1)
                rr_hazineh.SetParameterValue("h2", ph2)
                rr_hazineh.SetParameterValue("h3", ph3)
                rr_hazineh.SetParameterValue("h4", ph4)
                rr_hazineh.SetParameterValue("h5", ph5)
                rr_hazineh.SetParameterValue("h6", ph6)
                rr_hazineh.SetParameterValue("adres", adress)
                rr_hazineh.SetParameterValue("m1", hesb1)
                rr_hazineh.SetParameterValue("m2", hesb2)
                rr_hazineh.SetParameterValue("m3", hesb3)
                rr_hazineh.SetParameterValue("m4", hesb4)
                rr_hazineh.SetParameterValue("m5", hesb5)
                rr_hazineh.SetParameterValue("m6", hesb6)
                rr_hazineh.SetParameterValue("jm1", Trim(TextBox5.Text))
                rr_hazineh.SetParameterValue("jm2", Trim(TextBox4.Text))
                rr_hazineh.SetParameterValue("shhesab", tah_daryaft)
                Dim dt_part As New DataTable
                ' Attached-document descriptions for this document, ordered by r; up to eight of
                ' them fill p1–p8.
                dt_part = objDbfunctions.FunQry(" select  Sharh  from sanadmadarekpayvast where code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' order by r ", ClsFunction.DataType.DataTable)
                Dim c2 As Integer = 0
                If dt_part.Rows.Count > 0 Then
                    ' Slots without a matching row keep the dotted placeholder. With 3 rows, for
                    ' example, p1–p3 hold text and p4–p8 stay dotted. With no rows at all every
                    ' slot is set to "" instead.
                    Dim p1 As String = "..................", p2 As String = "..................", p3 As String = "..................", p4 As String = "..................", p5 As String = "..................", p6 As String = "..................", p7 As String = "..................", p8 As String = ".................."
                    If dt_part.Rows.Count >= 8 Then
                        p8 = dt_part.Rows(7)(0).ToString.Trim
                    End If

                    If dt_part.Rows.Count >= 7 Then
                        p7 = dt_part.Rows(6)(0).ToString.Trim
                    End If

                    If dt_part.Rows.Count >= 6 Then
                        p6 = dt_part.Rows(5)(0).ToString.Trim
                    End If

                    If dt_part.Rows.Count >= 5 Then
                        p5 = dt_part.Rows(4)(0).ToString.Trim
                    End If

                    If dt_part.Rows.Count >= 4 Then
                        p4 = dt_part.Rows(3)(0).ToString.Trim
                    End If

                    If dt_part.Rows.Count >= 3 Then
                        p3 = dt_part.Rows(2)(0).ToString.Trim
                    End If

                    If dt_part.Rows.Count >= 2 Then
                        p2 = dt_part.Rows(1)(0).ToString.Trim
                    End If

                    If dt_part.Rows.Count >= 1 Then
                        p1 = dt_part.Rows(0)(0).ToString.Trim
                    End If
                    rr_hazineh.SetParameterValue("p1", p1)
                    rr_hazineh.SetParameterValue("p2", p2)
                    rr_hazineh.SetParameterValue("p3", p3)
                    rr_hazineh.SetParameterValue("p4", p4)
                    rr_hazineh.SetParameterValue("p5", p5)
                    rr_hazineh.SetParameterValue("p6", p6)
                    rr_hazineh.SetParameterValue("p7", p7)
                    rr_hazineh.SetParameterValue("p8", p8)
                Else
                    rr_hazineh.SetParameterValue("p1", "")
                    rr_hazineh.SetParameterValue("p2", "")
                    rr_hazineh.SetParameterValue("p3", "")
                    rr_hazineh.SetParameterValue("p4", "")
                    rr_hazineh.SetParameterValue("p5", "")
                    rr_hazineh.SetParameterValue("p6", "")
                    rr_hazineh.SetParameterValue("p7", "")
                    rr_hazineh.SetParameterValue("p8", "")
                End If
                Dim st_selected As String = ""
                ' Collects the r value (column 17) of every checked row so the printed rows can be
                ' limited to the selection.
                For i2 = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(i2).Cells(18).Value = True Then
                        st_selected = st_selected + DataGridView1.Rows(i2).Cells(17).Value.ToString + ","
                    End If
                Next
                If st_selected <> "" Then
                    ' Drops the trailing comma and wraps the list in Crystal array syntax. For r
                    ' values 5 and 9, "5,9," becomes "5,9", then "[5,9]", then "  and
                    ' {sanad_kol.r} in [5,9]". With no checked rows no filter is appended.
                    If st_selected.Last = "," Then
                        st_selected = st_selected.Trim().Substring(0, st_selected.Length - 1)
                    End If
                    st_selected = "[" & st_selected
                    st_selected = st_selected + "]"
                    st_selected = "  and {sanad_kol.r} in " & st_selected

                End If

                ' Crystal selection formula matching the SQL filter used for sanad_kol, plus the
                ' optional row filter. Text codes are only trimmed and placed inside single
                ' quotes.
                rr_hazineh.RecordSelectionFormula = "{sanad_kol.salmali}=" + Trim(id_salmali) + " and {sanad_kol.code_s}=" + CStr(Val(TextBox1.Text)) + " and {sanad_kol.code_a}='" + Trim(code_a) + "' and {sanad_kol.code_sh}='" + Trim(code_sh) + "' and {sanad_kol.code_b}='" + Trim(code_b) + "' and {sanad_kol.code_da}='" + Trim(code_da) + "' and {sanad_kol.code_dy}='" + Trim(code_dy) + "'" & st_selected

                Form_gozaresh.CrystalReportViewer1.ReportSource = rr_hazineh
                ' PrintToPrinter prints one collated copy, pages 1 through 100000, to the report's
                ' current printer.
                If ChapMostagim = True Then
                    rr_hazineh.PrintToPrinter(1, True, 1, 100000)
                Else
                    Form_gozaresh.ShowDialog()
                End If
                ' The viewer is detached before the report is closed and disposed, so
                ' Form_gozaresh holds no reference to a disposed report.
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                rr_hazineh.Close()
                rr_hazineh.Dispose()


            End If

        End If


    End Sub

    ''' <summary>
    ''' Prepares a value for a single-quoted SQL literal by doubling each quote; appending "" turns
    ''' Nothing into an empty string. For example, a'b becomes a''b.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return (value & "").Replace("'", "''")
    End Function

End Class
