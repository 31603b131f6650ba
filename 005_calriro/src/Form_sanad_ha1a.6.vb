' Registers the accounting document whose number is in TextBox1, as part of the Form_sanad_ha1a
' form. sabt runs a chain of guard checks; each one shows an error through Pmsgbox and returns at
' once. On some configurations it first checks the sanad2markazhazine split rows against their
' sanad2 lines, rebuilds them and checks again. It then checks code_mh, the date, the
' confirmation, cheque numbers and the balance, and only then writes sabt_m '1' to sanad1. Every
' query is limited by the form state id_salmali, code_a, code_sh, code_b, code_da and code_dy,
' which must be set before sabt runs. Option Compare Text makes VB string comparisons in this file
' ignore case.
Option Compare Text

Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports mivirel
Imports Fensaro
Imports Bravara
Imports System.Threading
Imports System.Runtime.InteropServices
Partial Public Class Form_sanad_ha1a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The steps run in a fixed order: commit grid edits, reject the type, check access, repair the
    ''' split rows, check code_mh, then confirm, check the balance and write. Nothing is marked
    ''' registered until the balance check passes, but the split-row repairs are written earlier and
    ''' stay even if a later check fails.
    ''' </summary>
    Private Sub sabt()
        Try
            ' Commits any cell still being edited into the grid before the document is read. An
            ' exception here is swallowed, so a failed commit does not stop registration.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        Try
            ' Clearing the current cell ends edit mode and removes the selection. A failure is
            ' ignored, as above.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try

        Dim Tsanad As DataTable

        ' Document types at index 1 and 2 of ComboBox1 are refused with an error before any access
        ' check or database work. Index 3 is accepted and handled later as the opening-document
        ' case.
        If ComboBox1.SelectedIndex = 1 Or ComboBox1.SelectedIndex = 2 Then
            Pmsgbox.ShowMessage(1, "نوع سند فوق قابل ثبت نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Checks permission for the register action on accounting documents. A False result
        ' returns before anything is written.
        If TestDastrasi("ثبت اسناد", "سند حسابداری", "ثبت") = False Then
            Exit Sub
        End If

        ' Tsanad is reused later for the cheque-line query and for the samat settings. Starting
        ' with an empty table keeps it non-null on paths where those queries do not run.
        Tsanad = New DataTable
        ' With no rows in the grid, sabt does nothing and shows no message.
        If DataGridView1.Rows.Count > 0 Then
            ' A checked CheckBox2 means the document is already registered, and only the final
            ' Else branch runs. The box is also set True just before sabt1 and is reset on each
            ' failure path after that.
            If CheckBox2.Checked = False Then

                ' First repair block: NoeVorod not 1, NoeMali 1, salmali above 1398 (so 1399 and
                ' later, the same range as the later >= 1399 test). It covers lines with code_g 8
                ' and code_goroh 8, and matches split rows to lines by salmali, code_s and r. VB's
                ' And does not short-circuit, so all three terms are always evaluated.
                If set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali = 1 And set_data.salmali > 1398 Then
                    ' An exception anywhere in this block is swallowed by the empty Catch. That
                    ' skips the rest of the repair and the final recheck, and sabt goes on to
                    ' control_sh_fish_koli.
                    Try

                        ' hz gathers the r values of problem rows from all three probes. If it is
                        ' still empty after them, nothing is repaired and the block ends quietly.
                        Dim hz As String = ""
                        Dim stqq1 As String

                        ' A line is flagged when its debit is not the sum of its positive split
                        ' amounts, or its credit is not the sum of its negated split amounts. If a
                        ' line has no split rows, the sum is taken as 0, so this probe flags a
                        ' line with an amount.
                        stqq1 = " SELECT         r  FROM            sanad2 as a WHERE    (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   (code_g = 8) AND (code_goroh = 8) AND (((mab_bad > 0) and mab_bad not in (select isnull(sum( mab),0) from   sanad2markazhazine where a.salmali=salmali and a.code_s=code_s and a.r=r)) or ((mab_bas > 0) and mab_bas not in (select isnull(sum( - mab),0) from   sanad2markazhazine where a.salmali=salmali and a.code_s=code_s and a.r=r))) "
                        ' Val(TextBox1.Text) makes the typed number numeric before it is quoted
                        ' into the SQL. For example, "0042" is matched as code_s '42', and text
                        ' with no leading digits becomes '0'.
                        Dim Tsanad5 As New DataTable

                        Tsanad5 = objDbfunctions.FunQry(stqq1, DataType.DataTable)
                        If Tsanad5.Rows.Count > 0 Then
                            For i As Integer = 0 To Tsanad5.Rows.Count - 1
                                ' hz is empty only before the first value is added, so that value
                                ' always comes from Rows(0) and later ones are appended after " ,
                                ' ". For example, r values 3 and 7 give "3 , 7". The same pattern
                                ' repeats in every probe below.
                                If hz = "" Then
                                    hz = Tsanad5.Rows(0).Item(0).ToString.Trim
                                Else
                                    hz = hz & " , " & Tsanad5.Rows(i).Item(0).ToString.Trim
                                End If
                            Next

                        End If
                        ' Second probe: flags split rows with no zirgroh_vabaste entry for the
                        ' same salmali, code_goroh=code_groh, code_zirgoroh=code_m and the same
                        ' code_m1, code_m2 and code_m3 with code_m2 > 0. Because the subquery also
                        ' matches code_m3 itself, a row is flagged exactly when its whole
                        ' combination is missing.
                        stqq1 = " SELECT   r  FROM            sanad2markazhazine as a WHERE     (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and       code_m3 not in (select  code_m3 from   zirgroh_vabaste where a.salmali=salmali and a.code_goroh=code_groh and a.code_zirgoroh=code_m  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3 and code_m2>0 )"
                        Tsanad5 = objDbfunctions.FunQry(stqq1, DataType.DataTable)
                        If Tsanad5.Rows.Count > 0 Then
                            For i As Integer = 0 To Tsanad5.Rows.Count - 1
                                If hz = "" Then
                                    hz = Tsanad5.Rows(0).Item(0).ToString.Trim
                                Else
                                    hz = hz & " , " & Tsanad5.Rows(i).Item(0).ToString.Trim
                                End If
                            Next

                        End If


                        ' Third probe: the same combination test on the sanad2 lines with
                        ' code_goroh 8. A line whose own code_m1 to code_m3 are not listed is
                        ' flagged even if its split rows pass.
                        stqq1 = " SELECT    r   FROM            sanad2 as a WHERE   (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and        code_goroh=8 and   code_m3 not in (select  code_m3 from   zirgroh_vabaste where a.salmali=salmali and a.code_goroh=code_groh and a.code_zirgoroh=code_m  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3 and code_m2>0 )"
                        Tsanad5 = objDbfunctions.FunQry(stqq1, DataType.DataTable)
                        If Tsanad5.Rows.Count > 0 Then
                            For i As Integer = 0 To Tsanad5.Rows.Count - 1
                                If hz = "" Then
                                    hz = Tsanad5.Rows(0).Item(0).ToString.Trim
                                Else
                                    hz = hz & " , " & Tsanad5.Rows(i).Item(0).ToString.Trim
                                End If
                            Next

                        End If
                        ' The repair runs only if a probe found something. The order matters:
                        ' amounts are corrected, invalid split rows are removed, line codes are
                        ' refilled, missing split rows are inserted from the refilled codes, and
                        ' then everything is checked again.
                        If hz <> "" Then
                            Dim stqq As String = ""


                            ' For each split row whose line is a qualifying debit line with a
                            ' debit different from its split sum, mab is overwritten with the
                            ' line's whole debit. Otherwise the subquery returns nothing and
                            ' isnull keeps mab. Example: debit 500 with a single split row of 300
                            ' sets that row to 500, and the sum then matches.
                            stqq = " update sanad2markazhazine set mab=isnull((SELECT       mab_bad"
                            stqq = stqq & " FROM            sanad2 as a "
                            stqq = stqq & " WHERE    a.salmali=sanad2markazhazine.salmali and a.code_s=sanad2markazhazine.code_s and a.r=sanad2markazhazine.r and     (code_g = 8) AND (code_goroh = 8) AND (mab_bad > 0)"
                            stqq = stqq & " and mab_bad >0 and mab_bad not in (select sum( mab) from   sanad2markazhazine as b where a.salmali=salmali and a.code_s=code_s and a.r=r)),mab) where  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                            objDbfunctions.FunQry(stqq, DataType.DataTable)


                            ' Credit counterpart: credit lines store their split amounts negated.
                            ' A line with credit 500 and one split row of -300 gets mab -500, so
                            ' sum(-mab) becomes 500.
                            stqq = " update sanad2markazhazine set mab=isnull((SELECT   -1*    mab_bas"
                            stqq = stqq & " FROM            sanad2 as a"
                            stqq = stqq & " WHERE    a.salmali=sanad2markazhazine.salmali and a.code_s=sanad2markazhazine.code_s and a.r=sanad2markazhazine.r and     (code_g = 8) AND (code_goroh = 8) AND (mab_bas > 0)"
                            stqq = stqq & " and mab_bas >0 and mab_bas not in (select sum(- mab) from   sanad2markazhazine as b where a.salmali=salmali and a.code_s=code_s and a.r=r)),mab) where  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            objDbfunctions.FunQry(stqq, DataType.DataTable)

                            ' Deletes this document's split rows that no longer have a sanad2 line
                            ' with the same salmali, code_s and r, for example after a line was
                            ' removed from the grid.
                            stqq = " delete"
                            stqq = stqq & " FROM            sanad2markazhazine"
                            stqq = stqq & " WHERE       "
                            stqq = stqq & " code_s not in (select  code_s from   sanad2 where sanad2markazhazine.salmali=salmali and sanad2markazhazine.code_s=code_s and sanad2markazhazine.r=r) and   (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                            objDbfunctions.FunQry(stqq, DataType.DataTable)

                            ' Deletes split rows whose line is no longer code_g 8. In this block
                            ' only code_g 8 lines keep split rows.
                            stqq = "  delete   "
                            stqq = stqq & " FROM            sanad2markazhazine "
                            stqq = stqq & " WHERE       "
                            stqq = stqq & "  code_s  in (select  code_s from   sanad2 where  code_g<>8 and  sanad2markazhazine.salmali=salmali and sanad2markazhazine.code_s=code_s and sanad2markazhazine.r=r)  and  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            objDbfunctions.FunQry(stqq, DataType.DataTable)

                            ' These lines extend the delete text built above instead of starting
                            ' new text. The batch sent next therefore repeats that delete, then
                            ' deletes split rows whose code_m1 to code_m3 combination is not
                            ' listed in zirgroh_vabaste for their code_goroh and code_zirgoroh.
                            stqq = stqq & " delete"
                            stqq = stqq & " FROM            sanad2markazhazine  "
                            stqq = stqq & " WHERE       "
                            stqq = stqq & "  code_m3 not in (select  code_m3 from   zirgroh_vabaste where sanad2markazhazine.salmali=salmali and sanad2markazhazine.code_goroh=code_groh and sanad2markazhazine.code_zirgoroh=code_m  and sanad2markazhazine.code_m1=code_m1   and sanad2markazhazine.code_m2=code_m2   and sanad2markazhazine.code_m3=code_m3 and code_m2>0 )  and  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            objDbfunctions.FunQry(stqq, DataType.DataTable)

                            ' A further pass that deletes split rows tied to lines whose code_g is
                            ' not 8, this time through a correlated subquery on sanad2 that also
                            ' requires a split row for that r.
                            stqq = " delete  from sanad2markazhazine where code_s in("
                            stqq = stqq & " SELECT     code_s"
                            stqq = stqq & " FROM            sanad2 as a"
                            stqq = stqq & " WHERE       sanad2markazhazine.salmali=salmali and sanad2markazhazine.code_s=code_s and sanad2markazhazine.r=r  and   (code_g <> 8)  "
                            stqq = stqq & "  and r  in (select r from   sanad2markazhazine as b where a.salmali=salmali and a.code_s=code_s and a.r=r) )  and  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            objDbfunctions.FunQry(stqq, DataType.DataTable)

                            ' Refills code_m1, code_m2 and code_m3 on code_goroh 8 lines whose
                            ' current combination is not listed. Each value comes from a
                            ' zirgroh_vabaste row matching the line's code_mh (as code_boje),
                            ' salmali, code_goroh and code_zirgoroh with that value above 0.
                            ' top(1) has no order by, so with several matches the row used is not
                            ' fixed. With no match, isnull keeps the old value.
                            stqq = " update             sanad2 set  code_m1=isnull((select  top(1) code_m1 from   zirgroh_vabaste where sanad2.code_mh=code_boje and sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m   and code_m1>0),code_m1)"
                            stqq = stqq & " ,code_m2=isnull((select  top(1) code_m2 from   zirgroh_vabaste where  sanad2.code_mh=code_boje and  sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m   and code_m2>0),code_m2)"
                            stqq = stqq & "   ,code_m3=isnull((select  top(1) code_m3 from   zirgroh_vabaste where  sanad2.code_mh=code_boje and  sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m   and code_m3>0),code_m3) "
                            stqq = stqq & " WHERE       "
                            stqq = stqq & " code_goroh=8 and   code_m3 not in (select  code_m3 from   zirgroh_vabaste where sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m  and sanad2.code_m1=code_m1   and sanad2.code_m2=code_m2   and sanad2.code_m3=code_m3 and code_m2>0 )  and  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                            objDbfunctions.FunQry(stqq, DataType.DataTable)

                            ' Inserts a split row holding the full debit for each code_goroh 8
                            ' debit line that has no split row with its exact code_m1 to code_m3
                            ' combination. It runs after the refill so the new rows carry the
                            ' corrected codes.
                            stqq = " insert into  sanad2markazhazine SELECT    salmali, code_s, r, code_a, code_sh, code_b, code_da, code_dy, code_goroh, code_zirgoroh, mab_bad as  mab, code_m1, code_m2, code_m3"
                            stqq = stqq & " FROM            sanad2 as a"
                            stqq = stqq & " WHERE       "
                            stqq = stqq & " mab_bad >0 and code_goroh=8 and   code_m3 not in (select  code_m3 from   sanad2markazhazine where a.salmali=salmali and a.code_goroh=code_goroh and a.code_zirgoroh=code_zirgoroh  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3  and a.code_s=code_s and a.r=r ) and  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"


                            objDbfunctions.FunQry(stqq, DataType.DataTable)


                            ' Same for credit lines, storing the credit negated. For example, a
                            ' credit of 250 is inserted as mab -250.
                            stqq = "  insert into  sanad2markazhazine SELECT    salmali, code_s, r, code_a, code_sh, code_b, code_da, code_dy, code_goroh, code_zirgoroh,- mab_bas as  mab, code_m1, code_m2, code_m3"
                            stqq = stqq & " FROM            sanad2 as a"
                            stqq = stqq & " WHERE       "
                            stqq = stqq & "  mab_bas >0 and code_goroh=8 and   code_m3 not in (select  code_m3 from   sanad2markazhazine where a.salmali=salmali and a.code_goroh=code_goroh and a.code_zirgoroh=code_zirgoroh  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3  and a.code_s=code_s and a.r=r ) and  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"


                            objDbfunctions.FunQry(stqq, DataType.DataTable)
                            ' Lines that are not code_g 8 lose any code_m1 to code_m3 they still
                            ' carry (only where code_m1 > 0), matching the removal of their split
                            ' rows above.
                            stqq = " update           sanad2 set code_m1=0,code_m2=0,code_m3=0"
                            stqq = stqq & " WHERE       "
                            stqq = stqq & "    code_g<>8 and  code_m1>0  and  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                            objDbfunctions.FunQry(stqq, DataType.DataTable)

                            ' hz is reset and the three probes run again unchanged on the repaired
                            ' data. Anything still flagged stops registration.
                            hz = ""
                            stqq1 = " SELECT         r  FROM            sanad2 as a WHERE    (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   (code_g = 8) AND (code_goroh = 8) AND (((mab_bad > 0) and mab_bad not in (select isnull(sum( mab),0) from   sanad2markazhazine where a.salmali=salmali and a.code_s=code_s and a.r=r)) or ((mab_bas > 0) and mab_bas not in (select isnull(sum( - mab),0) from   sanad2markazhazine where a.salmali=salmali and a.code_s=code_s and a.r=r))) "
                            Tsanad5 = objDbfunctions.FunQry(stqq1, DataType.DataTable)
                            If Tsanad5.Rows.Count > 0 Then
                                For i As Integer = 0 To Tsanad5.Rows.Count - 1
                                    If hz = "" Then
                                        hz = Tsanad5.Rows(0).Item(0).ToString.Trim
                                    Else
                                        hz = hz & " , " & Tsanad5.Rows(i).Item(0).ToString.Trim
                                    End If
                                Next

                            End If
                            stqq1 = " SELECT   r  FROM            sanad2markazhazine as a WHERE     (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and       code_m3 not in (select  code_m3 from   zirgroh_vabaste where a.salmali=salmali and a.code_goroh=code_groh and a.code_zirgoroh=code_m  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3 and code_m2>0 )"
                            Tsanad5 = objDbfunctions.FunQry(stqq1, DataType.DataTable)
                            If Tsanad5.Rows.Count > 0 Then
                                For i As Integer = 0 To Tsanad5.Rows.Count - 1
                                    If hz = "" Then
                                        hz = Tsanad5.Rows(0).Item(0).ToString.Trim
                                    Else
                                        hz = hz & " , " & Tsanad5.Rows(i).Item(0).ToString.Trim
                                    End If
                                Next

                            End If


                            stqq1 = " SELECT    r   FROM            sanad2 as a WHERE   (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and        code_goroh=8 and   code_m3 not in (select  code_m3 from   zirgroh_vabaste where a.salmali=salmali and a.code_goroh=code_groh and a.code_zirgoroh=code_m  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3 and code_m2>0 )"
                            Tsanad5 = objDbfunctions.FunQry(stqq1, DataType.DataTable)
                            If Tsanad5.Rows.Count > 0 Then
                                For i As Integer = 0 To Tsanad5.Rows.Count - 1
                                    If hz = "" Then
                                        hz = Tsanad5.Rows(0).Item(0).ToString.Trim
                                    Else
                                        hz = hz & " , " & Tsanad5.Rows(i).Item(0).ToString.Trim
                                    End If
                                Next

                            End If
                            ' The message lists the rows whose dependent account is still wrong,
                            ' and sabt returns. The repairs already written above stay in the
                            ' database.
                            If hz <> "" Then
                                Pmsgbox.ShowMessage(1, "حساب وابسته ردیف های " & hz & " درست انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub
                            End If
                        End If

                    Catch ex As Exception

                    End Try
                End If

                ' Second repair block: NoeVorod not 1, NoeMali 3, salmali above 1401 (so 1402 and
                ' later). It mirrors the first block, but a qualifying line has code_g 7 with
                ' code_k above 1 and code_goroh 8. Split rows and zirgroh_vabaste entries are also
                ' matched on code_da and code_dy. NoeMali holds one value, so at most one of the
                ' two blocks runs.
                If set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali = 3 And set_data.salmali > 1401 Then
                    ' As in the first block, any exception silently skips the rest of this block,
                    ' including its recheck.
                    Try

                        Dim hz As String = ""
                        Dim stqq1 As String

                        ' Flags qualifying lines whose debit or credit differs from their split
                        ' sums. Matching here also uses code_da and code_dy, so split rows from
                        ' another code_da or code_dy do not count.
                        stqq1 = " SELECT         r  FROM            sanad2 as a WHERE    (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   (code_g = 7 and code_k>1) AND (code_goroh = 8) AND (((mab_bad > 0) and mab_bad not in (select isnull(sum( mab),0) from   sanad2markazhazine where   a.code_dy=code_dy and  a.code_da=code_da and  a.salmali=salmali and a.code_s=code_s and a.r=r)) or ((mab_bas > 0) and mab_bas not in (select isnull(sum( - mab),0) from   sanad2markazhazine   where  a.code_dy=code_dy and  a.code_da=code_da and  a.salmali=salmali  and a.code_s=code_s and a.r=r))) "
                        Dim Tsanad5 As New DataTable

                        Tsanad5 = objDbfunctions.FunQry(stqq1, DataType.DataTable)
                        If Tsanad5.Rows.Count > 0 Then
                            For i As Integer = 0 To Tsanad5.Rows.Count - 1
                                If hz = "" Then
                                    hz = Tsanad5.Rows(0).Item(0).ToString.Trim
                                Else
                                    hz = hz & " , " & Tsanad5.Rows(i).Item(0).ToString.Trim
                                End If
                            Next

                        End If
                        ' Flags split rows whose combination has no zirgroh_vabaste entry with the
                        ' same code_da, code_dy, salmali, group codes and code_m1 to code_m3, with
                        ' code_m2 > 0.
                        stqq1 = " SELECT   r  FROM            sanad2markazhazine as a WHERE     (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and       code_m3 not in (select  code_m3 from   zirgroh_vabaste   where  a.code_dy=code_dy and  a.code_da=code_da and  a.salmali=salmali  and a.code_goroh=code_groh and a.code_zirgoroh=code_m  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3 and code_m2>0 )"
                        Tsanad5 = objDbfunctions.FunQry(stqq1, DataType.DataTable)
                        If Tsanad5.Rows.Count > 0 Then
                            For i As Integer = 0 To Tsanad5.Rows.Count - 1
                                If hz = "" Then
                                    hz = Tsanad5.Rows(0).Item(0).ToString.Trim
                                Else
                                    hz = hz & " , " & Tsanad5.Rows(i).Item(0).ToString.Trim
                                End If
                            Next

                        End If


                        ' Flags code_goroh 8 lines whose own code_m1 to code_m3 are not listed for
                        ' their code_da and code_dy.
                        stqq1 = " SELECT    r   FROM            sanad2 as a WHERE   (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and        code_goroh=8 and   code_m3 not in (select  code_m3 from   zirgroh_vabaste   where  a.code_dy=code_dy and  a.code_da=code_da and  a.salmali=salmali  and a.code_goroh=code_groh and a.code_zirgoroh=code_m  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3 and code_m2>0 )"
                        Tsanad5 = objDbfunctions.FunQry(stqq1, DataType.DataTable)
                        If Tsanad5.Rows.Count > 0 Then
                            For i As Integer = 0 To Tsanad5.Rows.Count - 1
                                If hz = "" Then
                                    hz = Tsanad5.Rows(0).Item(0).ToString.Trim
                                Else
                                    hz = hz & " , " & Tsanad5.Rows(i).Item(0).ToString.Trim
                                End If
                            Next

                        End If
                        ' The repair follows the same order as the first block, with only the
                        ' qualifying-line test and the extra code_da and code_dy matching changed.
                        If hz <> "" Then
                            Dim stqq As String = ""


                            ' Overwrites mab with the line's full debit when a qualifying code_g
                            ' 7, code_k above 1 line's debit differs from its split sum. Otherwise
                            ' isnull keeps the current mab.
                            stqq = " update sanad2markazhazine set mab=isnull((SELECT       mab_bad"
                            stqq = stqq & " FROM            sanad2 as a "
                            stqq = stqq & " WHERE  a.code_da=sanad2markazhazine.code_da and  a.code_dy=sanad2markazhazine.code_dy and  a.salmali=sanad2markazhazine.salmali and a.code_s=sanad2markazhazine.code_s and a.r=sanad2markazhazine.r and     (code_g = 7 and code_k>1) AND (code_goroh = 8) AND (mab_bad > 0)"
                            stqq = stqq & " and mab_bad >0 and mab_bad not in (select sum( mab) from   sanad2markazhazine as b   where  a.code_dy=code_dy and  a.code_da=code_da and  a.salmali=salmali  and a.code_s=code_s and a.r=r)),mab) where  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                            objDbfunctions.FunQry(stqq, DataType.DataTable)


                            ' Credit counterpart, writing the credit negated, as in the first
                            ' block.
                            stqq = " update sanad2markazhazine set mab=isnull((SELECT   -1*    mab_bas"
                            stqq = stqq & " FROM            sanad2 as a"
                            stqq = stqq & " WHERE    a.code_da=sanad2markazhazine.code_da and  a.code_dy=sanad2markazhazine.code_dy and  a.salmali=sanad2markazhazine.salmali and a.code_s=sanad2markazhazine.code_s and a.r=sanad2markazhazine.r and     (code_g = 7 and code_k>1) AND (code_goroh = 8) AND (mab_bas > 0)"
                            stqq = stqq & " and mab_bas >0 and mab_bas not in (select sum(- mab) from   sanad2markazhazine as b   where  a.code_dy=code_dy and  a.code_da=code_da and  a.salmali=salmali  and a.code_s=code_s and a.r=r)),mab) where  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                            objDbfunctions.FunQry(stqq, DataType.DataTable)

                            ' Deletes split rows with no sanad2 line having the same code_dy,
                            ' code_da, salmali, code_s and r.
                            stqq = " delete"
                            stqq = stqq & " FROM            sanad2markazhazine"
                            stqq = stqq & " WHERE       "
                            stqq = stqq & " code_s not in (select  code_s from   sanad2   where  sanad2markazhazine.code_dy=code_dy and  sanad2markazhazine.code_da=code_da and  sanad2markazhazine.salmali=salmali  and sanad2markazhazine.code_s=code_s and sanad2markazhazine.r=r) and   (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                            objDbfunctions.FunQry(stqq, DataType.DataTable)

                            ' Deletes split rows whose line does not meet code_g 7 with code_k
                            ' above 1.
                            stqq = "  delete   "
                            stqq = stqq & " FROM            sanad2markazhazine "
                            stqq = stqq & " WHERE       "
                            stqq = stqq & "  code_s  in (select  code_s from   sanad2 where  not(code_g = 7 and code_k>1) and  sanad2markazhazine.salmali=salmali and sanad2markazhazine.code_s=code_s and sanad2markazhazine.r=r)  and  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            objDbfunctions.FunQry(stqq, DataType.DataTable)

                            ' As in the first block, this text extends the previous delete. The
                            ' next call runs that delete again, then removes split rows whose
                            ' combination is not listed for their code_da and code_dy.
                            stqq = stqq & " delete"
                            stqq = stqq & " FROM            sanad2markazhazine  "
                            stqq = stqq & " WHERE       "
                            stqq = stqq & "  code_m3 not in (select  code_m3 from   zirgroh_vabaste   where  sanad2markazhazine.code_dy=code_dy and  sanad2markazhazine.code_da=code_da and  sanad2markazhazine.salmali=salmali  and sanad2markazhazine.code_goroh=code_groh and sanad2markazhazine.code_zirgoroh=code_m  and sanad2markazhazine.code_m1=code_m1   and sanad2markazhazine.code_m2=code_m2   and sanad2markazhazine.code_m3=code_m3 and code_m2>0 )  and  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            objDbfunctions.FunQry(stqq, DataType.DataTable)

                            ' Another pass that deletes split rows whose line fails the code_g 7,
                            ' code_k above 1 test.
                            stqq = " delete  from sanad2markazhazine where code_s in("
                            stqq = stqq & " SELECT     code_s"
                            stqq = stqq & " FROM            sanad2 as a"
                            stqq = stqq & " WHERE       sanad2markazhazine.salmali=salmali and sanad2markazhazine.code_s=code_s and sanad2markazhazine.r=r  and   not(code_g = 7 and code_k>1)  "
                            stqq = stqq & "  and r  in (select r from   sanad2markazhazine as b   where  a.code_dy=code_dy and  a.code_da=code_da and  a.salmali=salmali  and a.code_s=code_s and a.r=r) )  and  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                            objDbfunctions.FunQry(stqq, DataType.DataTable)

                            ' Refills the line codes from the first matching zirgroh_vabaste row
                            ' with the same code_da, code_dy, code_mh, salmali and group codes.
                            ' Without a match the old values are kept.
                            stqq = " update             sanad2 set  code_m1=isnull((select  top(1) code_m1 from   zirgroh_vabaste where  code_da=sanad2.code_da and  code_dy=sanad2.code_dy and  sanad2.code_mh=code_boje and sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m   and code_m1>0),code_m1)"
                            stqq = stqq & " ,code_m2=isnull((select  top(1) code_m2 from   zirgroh_vabaste where  sanad2.code_mh=code_boje and  code_da=sanad2.code_da and  code_dy=sanad2.code_dy and  sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m   and code_m2>0),code_m2)"
                            stqq = stqq & "   ,code_m3=isnull((select  top(1) code_m3 from   zirgroh_vabaste where  sanad2.code_mh=code_boje and  code_da=sanad2.code_da and  code_dy=sanad2.code_dy and  sanad2.salmali=salmali and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m   and code_m3>0),code_m3) "
                            stqq = stqq & " WHERE       "
                            stqq = stqq & " code_goroh=8 and   code_m3 not in (select  code_m3 from   zirgroh_vabaste   where  sanad2.code_dy=code_dy and  sanad2.code_da=code_da and  sanad2.salmali=salmali  and sanad2.code_goroh=code_groh and sanad2.code_zirgoroh=code_m  and sanad2.code_m1=code_m1   and sanad2.code_m2=code_m2   and sanad2.code_m3=code_m3 and code_m2>0 )  and  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"

                            objDbfunctions.FunQry(stqq, DataType.DataTable)

                            ' Inserts full-debit split rows for lines that have no split row with
                            ' their combination, matching on code_da and code_dy as well.
                            stqq = " insert into  sanad2markazhazine SELECT    salmali, code_s, r, code_a, code_sh, code_b, code_da, code_dy, code_goroh, code_zirgoroh, mab_bad as  mab, code_m1, code_m2, code_m3"
                            stqq = stqq & " FROM            sanad2 as a"
                            stqq = stqq & " WHERE       "
                            stqq = stqq & " mab_bad >0 and code_goroh=8 and   code_m3 not in (select  code_m3 from   sanad2markazhazine   where  a.code_dy=code_dy and  a.code_da=code_da and  a.salmali=salmali  and a.code_goroh=code_goroh and a.code_zirgoroh=code_zirgoroh  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3  and a.code_s=code_s and a.r=r ) and  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"


                            objDbfunctions.FunQry(stqq, DataType.DataTable)


                            ' Credit version of the insert above, storing the credit as a negative
                            ' mab.
                            stqq = "  insert into  sanad2markazhazine SELECT    salmali, code_s, r, code_a, code_sh, code_b, code_da, code_dy, code_goroh, code_zirgoroh,- mab_bas as  mab, code_m1, code_m2, code_m3"
                            stqq = stqq & " FROM            sanad2 as a"
                            stqq = stqq & " WHERE       "
                            stqq = stqq & "  mab_bas >0 and code_goroh=8 and   code_m3 not in (select  code_m3 from   sanad2markazhazine   where  a.code_dy=code_dy and  a.code_da=code_da and  a.salmali=salmali  and a.code_goroh=code_goroh and a.code_zirgoroh=code_zirgoroh  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3  and a.code_s=code_s and a.r=r ) and  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"


                            objDbfunctions.FunQry(stqq, DataType.DataTable)
                            ' Clears code_m1 to code_m3 on lines outside code_g 7 with code_k
                            ' above 1 that still have code_m1 > 0.
                            stqq = " update           sanad2 set code_m1=0,code_m2=0,code_m3=0"
                            stqq = stqq & " WHERE       "
                            stqq = stqq & "    not(code_g = 7 and code_k>1) and  code_m1>0  and  (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'"
                            objDbfunctions.FunQry(stqq, DataType.DataTable)

                            ' Repeats the three probes on the repaired data. Anything still
                            ' flagged is reported and stops registration.
                            hz = ""
                            stqq1 = " SELECT         r  FROM            sanad2 as a WHERE    (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   (code_g = 7 and code_k>1) AND (code_goroh = 8) AND (((mab_bad > 0) and mab_bad not in (select isnull(sum( mab),0) from   sanad2markazhazine   where  a.code_dy=code_dy and  a.code_da=code_da and  a.salmali=salmali  and a.code_s=code_s and a.r=r)) or ((mab_bas > 0) and mab_bas not in (select isnull(sum( - mab),0) from   sanad2markazhazine   where  a.code_dy=code_dy and  a.code_da=code_da and  a.salmali=salmali  and a.code_s=code_s and a.r=r))) "
                            Tsanad5 = objDbfunctions.FunQry(stqq1, DataType.DataTable)
                            If Tsanad5.Rows.Count > 0 Then
                                For i As Integer = 0 To Tsanad5.Rows.Count - 1
                                    If hz = "" Then
                                        hz = Tsanad5.Rows(0).Item(0).ToString.Trim
                                    Else
                                        hz = hz & " , " & Tsanad5.Rows(i).Item(0).ToString.Trim
                                    End If
                                Next

                            End If
                            stqq1 = " SELECT   r  FROM            sanad2markazhazine as a WHERE     (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and       code_m3 not in (select  code_m3 from   zirgroh_vabaste   where  a.code_dy=code_dy and  a.code_da=code_da and  a.salmali=salmali  and a.code_goroh=code_groh and a.code_zirgoroh=code_m  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3 and code_m2>0 )"
                            Tsanad5 = objDbfunctions.FunQry(stqq1, DataType.DataTable)
                            If Tsanad5.Rows.Count > 0 Then
                                For i As Integer = 0 To Tsanad5.Rows.Count - 1
                                    If hz = "" Then
                                        hz = Tsanad5.Rows(0).Item(0).ToString.Trim
                                    Else
                                        hz = hz & " , " & Tsanad5.Rows(i).Item(0).ToString.Trim
                                    End If
                                Next

                            End If


                            stqq1 = " SELECT    r   FROM            sanad2 as a WHERE   (code_s= '" & Val(TextBox1.Text) & "' )  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and        code_goroh=8 and   code_m3 not in (select  code_m3 from   zirgroh_vabaste   where  a.code_dy=code_dy and  a.code_da=code_da and  a.salmali=salmali  and a.code_goroh=code_groh and a.code_zirgoroh=code_m  and a.code_m1=code_m1   and a.code_m2=code_m2   and a.code_m3=code_m3 and code_m2>0 )"
                            Tsanad5 = objDbfunctions.FunQry(stqq1, DataType.DataTable)
                            If Tsanad5.Rows.Count > 0 Then
                                For i As Integer = 0 To Tsanad5.Rows.Count - 1
                                    If hz = "" Then
                                        hz = Tsanad5.Rows(0).Item(0).ToString.Trim
                                    Else
                                        hz = hz & " , " & Tsanad5.Rows(i).Item(0).ToString.Trim
                                    End If
                                Next

                            End If
                            If hz <> "" Then
                                Pmsgbox.ShowMessage(1, "حساب وابسته ردیف های " & hz & " درست انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Sub
                            End If
                        End If

                    Catch ex As Exception

                    End Try
                End If

                ' control_sh_fish_koli must return True for registration to continue. On False,
                ' sabt returns here without showing a message of its own.
                If control_sh_fish_koli() = False Then

                    Exit Sub
                End If
                ' rsm1 starts as an empty table, so its Rows.Count is 0 when neither of the
                ' conditional queries below runs.
                Dim Tsanad1 As New DataTable
                Dim rsm1 As New DataTable

                ' Lists code_h for lines in sanad (not sanad2) of this document that have an
                ' amount but no code_mh (null or '0'). Only lines whose code_g, code_k, code_m,
                ' code_t and code_t2 have an ertabat '1' row in ertabat_zirgroh_vabaste are
                ' listed. Results are ordered by code_s and r.
                Tsanad1 = objDbfunctions.FunQry("SELECT     code_h  FROM         sanad where  (code_s= '" & Val(TextBox1.Text) & "' ) and (mab_bad>0 or  mab_bas>0)  and ( code_mh='0' or code_mh is null)and code_g in (select code_g from ertabat_zirgroh_vabaste where ertabat='1' and code_g=sanad.code_g  and code_k=sanad.code_k and code_m=sanad.code_m and code_t=sanad.code_t and code_t2=sanad.code_t2 and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_s,r", DataType.DataTable)

                ' For NoeMali 1 from salmali 1399, every code_g 8 line with an amount must also
                ' have code_mh.
                If set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                    rsm1 = objDbfunctions.FunQry("SELECT     code_h  FROM         sanad where  (code_s= '" & Val(TextBox1.Text) & "' ) and (mab_bad>0 or  mab_bas>0)  and ( code_mh='0' or code_mh is null) and code_g =8  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_s,r", DataType.DataTable)

                End If
                ' For NoeMali 3 from salmali 1402, the same rule applies to code_g 7 lines with
                ' code_k above 1.
                If set_narmafzar.NoeVorod <> 1 And set_narmafzar.NoeMali = 3 And set_data.salmali >= 1402 Then
                    rsm1 = objDbfunctions.FunQry("SELECT     code_h  FROM         sanad where  (code_s= '" & Val(TextBox1.Text) & "' ) and (mab_bad>0 or  mab_bas>0)  and ( code_mh='0' or code_mh is null) and code_g =7   and code_k >1 and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' order by code_s,r", DataType.DataTable)

                End If
                ' Codes from both lists are joined with " - " into one error, and sabt returns. A
                ' code found by both queries appears twice.
                If Tsanad1.Rows.Count > 0 Or rsm1.Rows.Count > 0 Then
                    Dim hz As String = ""
                    If Tsanad1.Rows.Count > 0 Then
                        For i = 0 To Tsanad1.Rows.Count - 1
                            If i = 0 Then
                                hz = Tsanad1.Rows(i).Item(0).ToString.Trim
                            Else
                                hz = hz & " - " & Tsanad1.Rows(i).Item(0).ToString.Trim
                            End If
                        Next
                    End If

                    If rsm1.Rows.Count > 0 Then
                        For i = 0 To rsm1.Rows.Count - 1
                            If hz = "" Then
                                hz = rsm1.Rows(i).Item(0).ToString.Trim
                            Else
                                hz = hz & " - " & rsm1.Rows(i).Item(0).ToString.Trim
                            End If
                        Next
                    End If
                    Pmsgbox.ShowMessage(1, "برای کد " & hz & " حساب وابسته انخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub

                End If

                ' chek_date must accept the trimmed date in TextBox2. Otherwise the Else branch
                ' further down shows a message and nothing more is written.
                If chek_date(Trim(TextBox2.Text)) = True Then
                    ' If CheckBox1 is unchecked, sabt ends here with no message and no change to
                    ' sanad1.
                    If CheckBox1.Checked = True Then
                        ' Only an explicit Yes to the confirmation goes on. Any other answer
                        ' leaves the document unregistered.
                        If Pmsgbox.ShowMessage(1, "آیا می خواهید سند شماره " & TextBox1.Text & " ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then


                            ' When sh is set, lines that need a cheque number must have one. The
                            ' query looks for credit lines with code_g 1, code_t above 0, chek 1,
                            ' shomare 0 and no sh_atf. shart_bank is pasted into the SQL as is, so
                            ' it must be empty or a complete " and ..." condition. Here code_s is
                            ' compared to the trimmed text with quotes doubled, not to Val.
                            If sh = True Then
                                Tsanad = objDbfunctions.FunQry(" select code_s from sanad2 where salmali='" & id_salmali & "' and mab_bas>0 and code_s='" & Replace(Trim(TextBox1.Text), "'", "''") & "' and code_g=1 " & shart_bank & " and code_t>0 and shomare=0 and (sh_atf=0 or sh_atf is null) and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and chek=1", DataType.DataTable)

                                If Tsanad.Rows.Count > 0 Then
                                    Pmsgbox.ShowMessage(1, "لطفا شماره چک را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    Exit Sub
                                End If
                            End If

                            ' CheckBox2 is set before sabt1 and del_k run. Both balance-failure
                            ' paths below set it back to False.
                            CheckBox2.Checked = True
                            sabt1()

                            del_k()
                            Dim tsmm As DataTable
                            ' The balance check sums (mab_bad - mab_bas) over all sanad2 lines of
                            ' the document, and the result must be exactly 0. For example, debits
                            ' of 1000 and credits of 900 give 100, so the document is rejected.
                            ' With no lines the sum is null, ToString gives "", and Val returns 0,
                            ' so the document passes.
                            tsmm = objDbfunctions.FunQry(" select sum(mab_bad-mab_bas) from  sanad2 where code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)

                            If tsmm.Rows.Count > 0 Then
                                If Val(tsmm.Rows(0).Item(0).ToString) <> 0 Then
                                    Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " تراز نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    db_show()
                                    ' Failing the balance check resets taraz and sabt_m to '0' in
                                    ' sanad1, so the document is not recorded as registered.
                                    objDbfunctions.FunQry(" update sanad1 set taraz='0',sabt_m='0'  where code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                                    CheckBox2.Checked = False
                                    Exit Sub
                                End If
                            Else
                                ' Reached only when the query returns no row at all. It takes the
                                ' same reset path as an unbalanced document.
                                Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " تراز نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                db_show()
                                objDbfunctions.FunQry(" update sanad1 set taraz='0',sabt_m='0'  where code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                                CheckBox2.Checked = False
                                Exit Sub
                            End If


                            ' After the balance check passes, lines without code_mh (empty, '0' or
                            ' null) get code_goroh and code_zirgoroh set to '0'.
                            objDbfunctions.FunQry(" update sanad2 set  code_goroh='0',code_zirgoroh='0'  where (code_mh='' or code_mh='0' or code_mh is null) and  code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                            ' Ersal is reset to '0' in both sanad2 and sanad1 for this document
                            ' each time it is registered.
                            objDbfunctions.FunQry(" update sanad2 set  Ersal='0' where code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                            objDbfunctions.FunQry(" update sanad1 set  Ersal='0' where code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                            ' Index 3 is the opening-document type: lines with an empty noe_atf
                            ' get the fixed opening-document label and sh_atf '3'. Any other type
                            ' removes that marking, but only from lines that have both the label
                            ' and sh_atf '3', so other noe_atf values are untouched.
                            If ComboBox1.SelectedIndex = 3 Then
                                objDbfunctions.FunQry(" update sanad2 set  noe_atf=N'سند افتتاحیه',sh_atf='3'   where (noe_atf='' or noe_atf is null) and  code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

                            Else
                                objDbfunctions.FunQry(" update sanad2 set  noe_atf=N'',sh_atf='0'   where   noe_atf=N'سند افتتاحیه'  and sh_atf='3'  and code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

                            End If

                            ' sabt_m '1' records the document as registered in sanad1. The
                            ' TextBox3 description is saved with single quotes doubled and an N
                            ' prefix so Unicode text is kept.
                            objDbfunctions.FunQry(" update sanad1 set sabt_m='1' ,  sharh=N'" & Replace(Trim(TextBox3.Text), "'", "''") & "'  where code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
                            CheckBox2.Checked = True
                            ' The background check of supporting documents starts only for a
                            ' positive number. Its parameter object gets copies of the scope
                            ' fields and the trimmed number, so clearing TextBox1 below does not
                            ' change what it receives. The thread is not joined, and sabt
                            ' continues at once.
                            If Val(TextBox1.Text) > 0 Then
                                Dim NewMyDetailSanad As New Form_Main_mali_a1.MyDetailSanad


                                NewMyDetailSanad.code_a = code_a
                                NewMyDetailSanad.code_sh = code_sh
                                NewMyDetailSanad.code_b = code_b
                                NewMyDetailSanad.code_da = code_da
                                NewMyDetailSanad.code_dy = code_dy
                                NewMyDetailSanad.salmali = CStr(id_salmali)
                                NewMyDetailSanad.code_s = TextBox1.Text.Trim
                                Dim thread_mostanadat As New System.Threading.Thread(AddressOf check_mostanadat_sanad)
                                thread_mostanadat.Start(NewMyDetailSanad)


                            End If




                            ' Setting TextBox1 to empty and back to the same number changes its
                            ' text twice, so any TextChanged handler runs again for this document.
                            Dim shsabt As String = TextBox1.Text

                            TextBox1.Text = ""
                            TextBox1.Text = shsabt
                            ' Reads the samat settings for this scope and uses only the first row.
                            ' A chap value of 2 calls print(0), 3 calls print(1), and any other
                            ' value prints nothing.
                            Tsanad = objDbfunctions.FunQry(" select chap,new_sanad from samat where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
                            If Tsanad.Rows.Count > 0 Then
                                If Val(Tsanad.Rows(0).Item(0).ToString) = 2 Then

                                    print(0)
                                End If

                                If Val(Tsanad.Rows(0).Item(0).ToString) = 3 Then
                                    print(1)
                                End If
                                ' If new_sanad is True, TextBox1 is cleared and ne is called. If
                                ' the column is null, the comparison throws, the Catch swallows
                                ' it, and no new document is started.
                                Try
                                    If Tsanad.Rows(0).Item(1) = True Then
                                        TextBox1.Text = " "
                                        Me.TextBox1.Clear()
                                        ne()

                                    End If

                                Catch ex As Exception

                                End Try
                            End If
                        End If
                    Else
                        ' Shown when chek_date rejects the date in TextBox2. No database change
                        ' has been made by this point.
                        Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " تراز نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If

                End If

            Else

                ' Reached when CheckBox2 is already checked: the document is reported as already
                ' registered, and nothing else runs.
                Pmsgbox.ShowMessage(1, "سند شماره " & TextBox1.Text & " ثبت شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End If
    End Sub


End Class
