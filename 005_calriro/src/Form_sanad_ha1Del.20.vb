' Builds and prints the expense voucher for the accounting document whose number is in TextBox1,
' reading its lines from DataGridView1. SanadHazine2Deh first picks one qualifying row to supply
' the payee, amount and cheque number. It tries a bank row with cell 12 ticked, then any row
' passing TestShartBankR, TestShartTankhah or TestShartPhishPardakht, then a TestTankhah row,
' using only rows ticked in cell 18 when any are ticked. The picked amount is spelled out with
' Adad and Three, and every grid row then fills up to three debit and three credit amount/name
' slots. The result goes to one of two Crystal reports, chosen by whether a cheque-style row was
' found, and is filtered on sanad_kol by fiscal year, document number, the code_* keys and the
' ticked rows. Option Compare Text makes this file's string comparisons, such as the empty and
' comma checks, ignore case.
Option Compare Text

Imports rep_set
Imports System
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient

Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Threading.Timer
Imports System.Drawing.Printing


Partial Public Class Form_sanad_ha1Del

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ChapMostagim True sends the report straight to the printer and returns; False shows it in
    ''' Form_gozaresh. The values id_salmali, code_a, code_sh, code_b, code_da and code_dy key every
    ''' query and the record selection, so they must be set before the call.
    ''' </summary>
    Private Sub SanadHazine2Deh(ByVal ChapMostagim As Boolean)

        ' A document not marked as saved in CheckBox2 gets an error message, and nothing is
        ' queried or printed.
        If CheckBox2.Checked = False Then
            Pmsgbox.ShowMessage(1, "سند شماره " + TextBox1.Text + " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' CheckEtebari becomes 1 when at least one row has cell 18 ticked. From then on only
        ' ticked rows can be picked in every search below; with none ticked, all rows are
        ' candidates.
        Dim CheckEtebari As Integer = 0
        Dim i As Integer = 0

        ' Any single ticked row is enough, so the loop stops at the first one.
        For i = 0 To DataGridView1.RowCount - 1

            If DataGridView1.Rows(i).Cells(18).Value = True Then
                CheckEtebari = 1
                Exit For
            End If
        Next

        ' Adres, shmosharekat and msanad are filled only by the row that gets picked. On the
        ' petty-cash path Adres and shmosharekat stay empty.
        Dim Adres As String = ""
        ' Etebari ends True only when one of the first two searches picks a row, and that value
        ' later selects the cheque report and the cheque wording.
        Dim Etebari As Boolean = False
        Dim shmosharekat As String = ""
        Dim Mosharekat As New DataTable
        ' name_chek_k doubles as the found flag. The first two searches test Rows.Count < 1, so
        ' once a row is picked, no later row in either loop can match.
        Dim name_chek_k As New DataTable
        Dim darvagh1 As String = ""
        ' MablaghSanad receives the cell 5 amount of exactly one picked row, because each search
        ' exits after its first match and the later searches then match nothing.
        Dim MablaghSanad As Decimal
        Dim msanad As String = ""

        If DataGridView1.Rows.Count > 0 Then
            ' First search: a row with a positive amount in cell 5 that passes TestShartBankR and
            ' has cell 12 ticked.
            For i = 0 To DataGridView1.Rows.Count - 1


                If CheckEtebari = 0 Then
                    ' VB And does not short-circuit, so CDec on cell 5 and TestShartBankR run for
                    ' each row scanned, even when cell 12 is false.
                    If name_chek_k.Rows.Count < 1 And CDec(DataGridView1.Rows(i).Cells(5).Value.ToString) > 0 And TestShartBankR(i) = True And DataGridView1.Rows(i).Cells(12).Value = True Then


                        ' shmosharekat takes name_hv from the first serch_hasab_vabaste row
                        ' matching this row's account codes (cells 7 to 10, 15, 13 and 14). With
                        ' no match it keeps its previous value, which is empty.
                        Mosharekat = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                        If Mosharekat.Rows.Count > 0 Then
                            shmosharekat = Trim(Mosharekat.Rows(0)(0).ToString)

                        End If


                        ' The payee comes from moshakashat_chek_k, keyed by the row number in cell
                        ' 17 and the document number. It is read back with vagh as column 0,
                        ' Telephone as column 1 and Adres as column 2.
                        name_chek_k = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If name_chek_k.Rows.Count < 1 Then
                            ' The blank row keeps the Rows(0) reads below valid. It also raises
                            ' Rows.Count to at least 1, which both stops the later searches and
                            ' passes the print gate.
                            name_chek_k.Rows.Add("", DBNull.Value, "")
                        End If

                        ' Cell 6 holds the value printed as the cheque number.
                        msanad = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString)
                        MablaghSanad += Val(DataGridView1.Rows(i).Cells(5).Value.ToString)

                        ' With no moshakashat_chek_k record for its r and document number, the
                        ' placeholder row added above leaves the name and address empty.
                        If Trim(name_chek_k.Rows(0)(1).ToString) = "" Then
                            Adres = Trim(name_chek_k.Rows(0)(2).ToString)
                        Else
                            ' With a phone present, the phone follows the address after a labelled
                            ' separator, so the report receives a single combined string.
                            Adres = Trim(name_chek_k.Rows(0)(2).ToString) + " - تلفن : " + Trim(name_chek_k.Rows(0)(1).ToString)
                        End If

                        darvagh1 = Trim(name_chek_k.Rows(0)(0).ToString)
                        Etebari = True
                        ' Leaving here keeps MablaghSanad at this one row's amount.
                        Exit For
                    End If
                ElseIf CheckEtebari = 1 Then
                    ' Same test as the unticked case, plus the row must be ticked in cell 18.
                    If DataGridView1.Rows(i).Cells(18).Value = True And name_chek_k.Rows.Count < 1 And CDec(DataGridView1.Rows(i).Cells(5).Value.ToString) > 0 And TestShartBankR(i) = True And DataGridView1.Rows(i).Cells(12).Value = True Then


                        Mosharekat = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If Mosharekat.Rows.Count > 0 Then
                            shmosharekat = Trim(Mosharekat.Rows(0)(0).ToString)
                        End If


                        name_chek_k = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If name_chek_k.Rows.Count < 1 Then
                            name_chek_k.Rows.Add("", DBNull.Value, "")
                        End If

                        msanad = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString)
                        MablaghSanad += Val(DataGridView1.Rows(i).Cells(5).Value.ToString)

                        If Trim(name_chek_k.Rows(0)(1).ToString) = "" Then
                            Adres = Trim(name_chek_k.Rows(0)(2).ToString)
                        Else
                            Adres = Trim(name_chek_k.Rows(0)(2).ToString) + " - تلفن : " + Trim(name_chek_k.Rows(0)(1).ToString)
                        End If

                        darvagh1 = Trim(name_chek_k.Rows(0)(0).ToString)
                        Etebari = True
                        Exit For
                    End If
                End If
            Next


            ' Second search. It can only succeed when the first found nothing, because a picked
            ' row leaves name_chek_k with rows and makes every condition here false.
            For i = 0 To DataGridView1.Rows.Count - 1
                If CheckEtebari = 0 Then
                    ' The criteria widen to any of the three TestShart checks and drop the cell 12
                    ' requirement. The lookups and assignments repeat those of the first search.
                    If name_chek_k.Rows.Count < 1 And CDec(DataGridView1.Rows(i).Cells(5).Value.ToString) > 0 And (TestShartBankR(i) Or TestShartTankhah(i) Or TestShartPhishPardakht(i)) Then


                        Mosharekat = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If Mosharekat.Rows.Count > 0 Then
                            shmosharekat = Trim(Mosharekat.Rows(0)(0).ToString)
                        End If

                        name_chek_k = objDbfunctions.FunQry("SELECT  vagh name_m ,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)


                        If name_chek_k.Rows.Count < 1 Then
                            name_chek_k.Rows.Add("", DBNull.Value, "")
                        End If

                        msanad = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString)
                        MablaghSanad += Val(DataGridView1.Rows(i).Cells(5).Value.ToString)

                        If Trim(name_chek_k.Rows(0)(1).ToString) = "" Then
                            Adres = Trim(name_chek_k.Rows(0)(2).ToString)
                        Else
                            Adres = Trim(name_chek_k.Rows(0)(2).ToString) + " - تلفن : " + Trim(name_chek_k.Rows(0)(1).ToString)
                        End If

                        darvagh1 = Trim(name_chek_k.Rows(0)(0).ToString)

                        ' Setting Etebari True here also skips the petty-cash search below.
                        Etebari = True
                        Exit For
                    End If
                ElseIf CheckEtebari = 1 Then
                    ' Ticked-rows variant of the widened test.
                    If DataGridView1.Rows(i).Cells(18).Value = True And name_chek_k.Rows.Count < 1 And CDec(DataGridView1.Rows(i).Cells(5).Value.ToString) > 0 And (TestShartBankR(i) Or TestShartTankhah(i) Or TestShartPhishPardakht(i)) Then


                        Mosharekat = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If Mosharekat.Rows.Count > 0 Then
                            shmosharekat = Trim(Mosharekat.Rows(0)(0).ToString)
                        End If

                        name_chek_k = objDbfunctions.FunQry("SELECT  vagh name_m,Telephone,Adres from moshakashat_chek_k where salmali=" & id_salmali & " and r=" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & " and code_s=" & Val(TextBox1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                        If name_chek_k.Rows.Count < 1 Then
                            name_chek_k.Rows.Add("", DBNull.Value, "")
                        End If


                        msanad = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString)
                        MablaghSanad += Val(DataGridView1.Rows(i).Cells(5).Value.ToString)

                        If Trim(name_chek_k.Rows(0)(1).ToString) = "" Then
                            Adres = Trim(name_chek_k.Rows(0)(2).ToString)
                        Else
                            Adres = Trim(name_chek_k.Rows(0)(2).ToString) + " - تلفن : " + Trim(name_chek_k.Rows(0)(1).ToString)
                        End If

                        darvagh1 = Trim(name_chek_k.Rows(0)(0).ToString)

                        Etebari = True
                        Exit For
                    End If
                End If
            Next
        End If


        ' Third search, for petty cash. It is reached only when neither earlier search picked a
        ' row.
        If Etebari = False Then
            If DataGridView1.Rows.Count > 0 Then
                For i = 0 To DataGridView1.Rows.Count - 1
                    If CheckEtebari = 0 Then


                        If TestTankhah(i) = True And Val(DataGridView1.Rows(i).Cells(5).Value.ToString) > 0 Then
                            ' name_chek_k is reused for the name_hv lookup, so its column 0 later
                            ' supplies the certificate name. If this query returns no rows, the
                            ' gate below prints nothing.
                            name_chek_k = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)


                            ' As in the other searches, msanad and MablaghSanad come from cells 6
                            ' and 5 of this single row.
                            msanad = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString)
                            MablaghSanad += Val(DataGridView1.Rows(i).Cells(5).Value.ToString)
                            ' Here the Darvagh name comes from grid cell 3, not from
                            ' moshakashat_chek_k.
                            darvagh1 = Trim(DataGridView1.Rows(i).Cells(3).Value.ToString)

                            ' Etebari stays False, so the petty-cash report and wording are used.
                            Etebari = False
                            Exit For
                        End If
                    ElseIf CheckEtebari = 1 Then
                        ' Ticked-rows variant of the petty-cash test.
                        If DataGridView1.Rows(i).Cells(18).Value = True And TestTankhah(i) = True And Val(DataGridView1.Rows(i).Cells(5).Value.ToString) > 0 Then
                            name_chek_k = objDbfunctions.FunQry("SELECT  name_hv  from serch_hasab_vabaste where salmali=" & id_salmali & " and code_g=" & Val(DataGridView1.Rows(i).Cells(7).Value.ToString) & "  and code_k=" & Val(DataGridView1.Rows(i).Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.Rows(i).Cells(9).Value.ToString) & "  and code_t=" & Val(DataGridView1.Rows(i).Cells(10).Value.ToString) & "   and code_t2=" & Val(DataGridView1.Rows(i).Cells(15).Value.ToString) & "  and code_groh=" & Val(DataGridView1.Rows(i).Cells(13).Value.ToString) & "  and code_zirgroh=" & Val(DataGridView1.Rows(i).Cells(14).Value.ToString) & "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)


                            msanad = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString)
                            MablaghSanad += Val(DataGridView1.Rows(i).Cells(5).Value.ToString)
                            darvagh1 = Trim(DataGridView1.Rows(i).Cells(3).Value.ToString)

                            Etebari = False
                            Exit For
                        End If
                    End If
                Next
            End If
        End If

        ' Printing needs a picked row and a positive amount. Otherwise the method ends without any
        ' message.
        If name_chek_k.Rows.Count > 0 And MablaghSanad > 0 Then
            ' The six amount slots and their account names feed report parameters m1 to m6 and h1
            ' to h6. An amount of 0 marks a slot as free.
            Dim mablag1 As Double = 0
            Dim mablag2 As Double = 0
            Dim mablag3 As Double = 0
            Dim mablag4 As Double = 0
            Dim mablag5 As Double = 0
            Dim mablag6 As Double = 0

            Dim name_h1 As String = ""
            Dim name_h2 As String = ""
            Dim name_h3 As String = ""
            Dim name_h4 As String = ""
            Dim name_h5 As String = ""
            Dim name_h6 As String = ""

            Dim distinct_name_m As New DataTable

            ' Every grid row is scanned here, selected or not. Debit rows (cell 4 > 0) fill slots
            ' mablag1 to mablag3 in grid order. All other rows fill mablag4 to mablag6 from cell 5. A fourth row of
            ' either kind is dropped.
            For i = 0 To DataGridView1.Rows.Count - 1
                ' name_h comes from serch_hasab by the row's account codes, quoted as strings with
                ' embedded quotes doubled. Each slot uses the first returned row.
                distinct_name_m = objDbfunctions.FunQry(" select name_h from serch_hasab where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(7).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(8).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(9).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(10).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

                ' For example, debit rows of 500, 200, 300 and 100 in grid order give mablag1=500,
                ' mablag2=200 and mablag3=300, each with its own row's name_h.
                If CDec(DataGridView1.Rows(i).Cells(4).Value.ToString) > 0 Then
                    If mablag1 = 0 Then
                        mablag1 = CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)
                        name_h1 = distinct_name_m.Rows(0)(0).ToString.Trim
                    Else
                        If mablag2 = 0 Then
                            mablag2 = CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)
                            name_h2 = distinct_name_m.Rows(0)(0).ToString.Trim

                        Else
                            If mablag3 = 0 Then
                                mablag3 = CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)
                                name_h3 = distinct_name_m.Rows(0)(0).ToString.Trim
                            End If
                        End If
                    End If
                Else
                    ' A slot counts as free while its amount is 0. A row whose cell 5 is also zero
                    ' leaves mablag4 at 0, so the next credit row overwrites both mablag4 and name_h4.
                    If mablag4 = 0 Then
                        mablag4 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)
                        name_h4 = distinct_name_m.Rows(0)(0).ToString.Trim
                    Else
                        If mablag5 = 0 Then
                            mablag5 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)
                            name_h5 = distinct_name_m.Rows(0)(0).ToString.Trim
                        Else
                            If mablag6 = 0 Then
                                mablag6 = CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)
                                name_h6 = distinct_name_m.Rows(0)(0).ToString.Trim
                            End If
                        End If
                    End If
                End If
            Next

            ' The total passes through TextBoxX2 as text and is spelled out from that string.
            TextBoxX2.Text = MablaghSanad
            Dim MabHorofi As String = ""
            Dim tahod As String = ""

            If Len(Trim(TextBoxX2.Text)) > 3 Then
                ' Amounts longer than three characters are split into a leading part and the last
                ' three digits. For 1250300, Mid gives "1250" and "300", Adad spells "1250000",
                ' and Three's "300" is joined after the conjunction. If Three returns blank for
                ' the last three digits, only the Adad part is used.
                If Trim(Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3))) = "" Then
                    MabHorofi = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) + "000") + " ریال"
                Else
                    MabHorofi = Adad(Mid(Trim(TextBoxX2.Text), 1, Len(Trim(TextBoxX2.Text)) - 3) + "000") + " و " + Three(Mid(Trim(TextBoxX2.Text), Len(Trim(TextBoxX2.Text)) - 2, 3)) + " ریال"
                End If
            Else
                ' Amounts of up to three characters are spelled by Three alone.
                MabHorofi = Three(Trim(Val(TextBoxX2.Text))) + " ریال"
            End If

            ' The cheque wording names the payee, the amount in words and msanad as the cheque
            ' number. The petty-cash wording names the holder and carries no cheque number.
            If Etebari = True Then
                tahod = Trim("  گواهی گیرنده وجه: اینجانب " & Trim(name_chek_k.Rows(0)(0).ToString) & " گواهی مینمایم مبلغ بحروف " & Trim(MabHorofi) & " بموجب چک شماره " & msanad & " بابت کالا / خدمات مشروحه بالا دریافت نموده ام")
            Else
                tahod = Trim("  گواهی تنخواه گردان : اینجانب " & Trim(name_chek_k.Rows(0)(0).ToString) & " گواهی مینمایم مبلغ بحروف " & Trim(MabHorofi) & " بابت کالا / خدمات مشروحه بالا هزینه نموده ام")
            End If

            If Etebari = True Then
                ' Cheque path: the Sanade_hazinehDeh2 report.
                Dim Rptsanad_Hazine As New Sanade_hazinehDeh2

                ' chap_samat is True only while rep_set.seting runs on this report and is reset
                ' right after.
                chap_samat = True
                rep_set.seting(Rptsanad_Hazine)
                chap_samat = False

                Rptsanad_Hazine.SetParameterValue("name_shahrdari", name_shercat)

                Rptsanad_Hazine.SetParameterValue("tahod", tahod)
                Rptsanad_Hazine.SetParameterValue("MabHorofi", MabHorofi)
                Rptsanad_Hazine.SetParameterValue("ShomareChek", msanad.ToString.Trim)

                Rptsanad_Hazine.SetParameterValue("Darvagh", darvagh1)

                ' ChapDarvaghSanadHazine, name_shercat, name_sh and name_b are passed to the
                ' report unchanged.
                Rptsanad_Hazine.SetParameterValue("ChapDarvaghSanadHazine", ChapDarvaghSanadHazine)

                Rptsanad_Hazine.SetParameterValue("namef", name_sh)
                Rptsanad_Hazine.SetParameterValue("nameb", name_b)

                Rptsanad_Hazine.SetParameterValue("h1", name_h1)
                Rptsanad_Hazine.SetParameterValue("h2", name_h2)
                Rptsanad_Hazine.SetParameterValue("h3", name_h3)
                Rptsanad_Hazine.SetParameterValue("h4", name_h4)
                Rptsanad_Hazine.SetParameterValue("h5", name_h5)
                Rptsanad_Hazine.SetParameterValue("h6", name_h6)
                Rptsanad_Hazine.SetParameterValue("adres", Adres)

                ' m1 to m6 come from the slots filled above, each paired with its own name.
                Rptsanad_Hazine.SetParameterValue("m1", mablag1)
                Rptsanad_Hazine.SetParameterValue("m2", mablag2)
                Rptsanad_Hazine.SetParameterValue("m3", mablag3)
                Rptsanad_Hazine.SetParameterValue("m4", mablag4)
                Rptsanad_Hazine.SetParameterValue("m5", mablag5)
                Rptsanad_Hazine.SetParameterValue("m6", mablag6)

                Dim tosihat As New DataTable

                ' Attachment descriptions for the document come from sanadmadarekpayvast in r
                ' order.
                tosihat = objDbfunctions.FunQry(" select  Sharh  from sanadmadarekpayvast where code_s =" & Val(TextBox1.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by r ", ClsFunction.DataType.DataTable)

                If tosihat.Rows.Count > 0 Then
                    ' Each p slot starts as a dotted line, so a position with no description
                    ' prints dots.
                    Dim p1 As String = ".................."
                    Dim p2 As String = ".................."
                    Dim p3 As String = ".................."
                    Dim p4 As String = ".................."
                    Dim p5 As String = ".................."
                    Dim p6 As String = ".................."
                    Dim p7 As String = ".................."
                    Dim p8 As String = ".................."

                    If tosihat.Rows.Count >= 8 Then
                        p8 = tosihat.Rows(7)(0).ToString.Trim
                    End If
                    If tosihat.Rows.Count >= 7 Then
                        p7 = tosihat.Rows(6)(0).ToString.Trim
                    End If
                    If tosihat.Rows.Count >= 6 Then
                        p6 = tosihat.Rows(5)(0).ToString.Trim
                    End If
                    If tosihat.Rows.Count >= 5 Then
                        p5 = tosihat.Rows(4)(0).ToString.Trim
                    End If
                    If tosihat.Rows.Count >= 4 Then
                        p4 = tosihat.Rows(3)(0).ToString.Trim
                    End If
                    If tosihat.Rows.Count >= 3 Then
                        p3 = tosihat.Rows(2)(0).ToString.Trim
                    End If
                    If tosihat.Rows.Count >= 2 Then
                        p2 = tosihat.Rows(1)(0).ToString.Trim
                    End If
                    If tosihat.Rows.Count >= 1 Then
                        p1 = tosihat.Rows(0)(0).ToString.Trim
                    End If

                    ' Only the first three descriptions reach the report. When there are no
                    ' descriptions, p1 to p3 are blank strings instead of dots.
                    Rptsanad_Hazine.SetParameterValue("p1", p1)
                    Rptsanad_Hazine.SetParameterValue("p2", p2)
                    Rptsanad_Hazine.SetParameterValue("p3", p3)
                Else
                    Rptsanad_Hazine.SetParameterValue("p1", "")
                    Rptsanad_Hazine.SetParameterValue("p2", "")
                    Rptsanad_Hazine.SetParameterValue("p3", "")
                End If

                ' shhesab receives the name_hv found by the search, or an empty string if none
                ' matched.
                Rptsanad_Hazine.SetParameterValue("shhesab", shmosharekat)

                Dim r3 As String = ""

                ' r3 collects the cell 17 row numbers of ticked rows to narrow the report to those
                ' rows.
                For i = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(i).Cells(18).Value = True Then
                        r3 &= DataGridView1.Rows(i).Cells(17).Value.ToString & ","

                    End If
                Next

                If Not r3 = "" Then
                    If r3.Last = "," Then

                        ' Drops the trailing comma left by the loop.
                        r3 = r3.Trim.Substring(0, r3.Length - 1)
                    End If
                    r3 = "[" & r3

                    r3 += "]"
                    ' For example, ticked rows 3 and 7 give "3,7," then "[3,7]" and finally "  and
                    ' {sanad_kol.r} in [3,7]". With none ticked, r3 stays empty and every line of
                    ' the document is selected.
                    r3 = "  and {sanad_kol.r} in " & r3
                End If

                ' The Crystal selection uses fiscal year, document number and the five code keys,
                ' plus the optional row filter.
                Rptsanad_Hazine.RecordSelectionFormula = "{sanad_kol.salmali}=" & Trim(id_salmali) & " and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'" & r3

                ' The viewer gets the report before the print check, so the dialog shown later
                ' displays this same report.
                Form_gozaresh.CrystalReportViewer1.ReportSource = Rptsanad_Hazine

                If ChapMostagim = True Then
                    ' PrintToPrinter prints one collated copy of pages 1 to 100000, and returning
                    ' here skips the viewer dialog.
                    Rptsanad_Hazine.PrintToPrinter(1, True, 1, 100000)
                    Exit Sub
                End If
            Else

                ' Petty-cash path: the same parameters as the cheque branch apart from p1 to p3.
                Dim Rptsanad_HazineTankhah As New Sanade_hazinehDeh2Tankhah

                chap_samat = True
                rep_set.seting(Rptsanad_HazineTankhah)
                chap_samat = False

                Rptsanad_HazineTankhah.SetParameterValue("name_shahrdari", name_shercat)

                Rptsanad_HazineTankhah.SetParameterValue("tahod", tahod)
                Rptsanad_HazineTankhah.SetParameterValue("MabHorofi", MabHorofi)
                ' On this path msanad is the cell 6 value of the TestTankhah row.
                Rptsanad_HazineTankhah.SetParameterValue("ShomareChek", msanad.ToString.Trim)

                Rptsanad_HazineTankhah.SetParameterValue("Darvagh", darvagh1)

                Rptsanad_HazineTankhah.SetParameterValue("ChapDarvaghSanadHazine", ChapDarvaghSanadHazine)

                Rptsanad_HazineTankhah.SetParameterValue("namef", name_sh)
                Rptsanad_HazineTankhah.SetParameterValue("nameb", name_b)
                ' Adres is always empty on this path, because only the searches that make Etebari
                ' True set it.
                Rptsanad_HazineTankhah.SetParameterValue("adres", Adres)

                Rptsanad_HazineTankhah.SetParameterValue("h1", name_h1)
                Rptsanad_HazineTankhah.SetParameterValue("h2", name_h2)
                Rptsanad_HazineTankhah.SetParameterValue("h3", name_h3)
                Rptsanad_HazineTankhah.SetParameterValue("h4", name_h4)
                Rptsanad_HazineTankhah.SetParameterValue("h5", name_h5)
                Rptsanad_HazineTankhah.SetParameterValue("h6", name_h6)

                Rptsanad_HazineTankhah.SetParameterValue("m1", mablag1)
                Rptsanad_HazineTankhah.SetParameterValue("m2", mablag2)
                Rptsanad_HazineTankhah.SetParameterValue("m3", mablag3)
                Rptsanad_HazineTankhah.SetParameterValue("m4", mablag4)
                Rptsanad_HazineTankhah.SetParameterValue("m5", mablag5)
                Rptsanad_HazineTankhah.SetParameterValue("m6", mablag6)

                ' shmosharekat is likewise always empty on this path, for the same reason.
                Rptsanad_HazineTankhah.SetParameterValue("shhesab", shmosharekat)


                ' The row filter is built exactly as in the cheque branch.
                Dim r3 As String = ""

                For i = 0 To DataGridView1.RowCount - 1
                    If DataGridView1.Rows(i).Cells(18).Value = True Then
                        r3 &= DataGridView1.Rows(i).Cells(17).Value.ToString & ","

                    End If
                Next

                If Not r3 = "" Then
                    If r3.Last = "," Then

                        r3 = r3.Trim.Substring(0, r3.Length - 1)
                    End If
                    r3 = "[" & r3

                    r3 += "]"
                    r3 = "  and {sanad_kol.r} in " & r3
                End If

                ' Same record selection as the cheque report, applied to the petty-cash report.
                Rptsanad_HazineTankhah.RecordSelectionFormula = "{sanad_kol.salmali}=" & Trim(id_salmali) & " and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'" & r3

                Form_gozaresh.CrystalReportViewer1.ReportSource = Rptsanad_HazineTankhah

                If ChapMostagim = True Then
                    ' Direct printing uses the same page range and also skips the dialog.
                    Rptsanad_HazineTankhah.PrintToPrinter(1, True, 1, 100000)
                    Exit Sub
                End If
            End If
            ' Reached from either branch when not printing directly. The dialog is modal, so the
            ' method returns only after the viewer is closed.
            Form_gozaresh.ShowDialog()
        End If
    End Sub

End Class
