' Exports account ledgers to Excel, driven by check boxes in grids on other forms, and decides
' whether a ledger view may open. ErsalExcil picks a grid by the financial setting and year. For
' each checked row it copies that row's codes into shared variables and text boxes, calls
' Form_Show_Dafater.db_show, and hands dtxeil to ClsFunction.ExportToExceDaftar. When main
' accounts are also checked, each checked main row is crossed with each checked dependent row, and
' g1, k1, m1, t1 and t12 keep the main row's codes for its whole inner loop.
' ToolStripButton9_Click reads those same shared codes to check DatstrasiHesab, and Option Compare
' Text makes string comparisons here case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Imports Janus.Windows.GridEX
Imports Janus.Data


Partial Public Class Form_Daftare_Vabaste1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' cm1 to cm3 receive Val of columns 9 to 11 of each checked row in
    ''' Form_entakhab_hasab_vabaste1, assigned before db_show runs; the
    ''' Form_entakhab_hasab_vabaste11 path leaves them unchanged.
    ''' </summary>
    Public cm1 As Integer
    Public cm2 As Integer
    Public cm3 As Integer
    ''' <summary>
    ''' Passed unchanged to every ExportToExceDaftar call; nothing in this file assigns it, so each
    ''' export sends whatever it holds after db_show has run for that row.
    ''' </summary>
    Public dtxeil As DataTable

    Friend WithEvents TextBoxX2 As calriro.fensaroTexbox.TextboxX_fensaro
    ''' <summary>
    ''' Gets an .xls filter and title once per run, and its FileName is cleared before each row is
    ''' looked at.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    ''' <summary>
    ''' Handles the NoeMali 1 case from year 1399 on: dependent accounts come from
    ''' Form_entakhab_hasab_vabaste1 with the check box in column 6, main accounts from
    ''' Form_entakhab_hasab_asli with the check box in column 11. Exceptions are caught here only
    ''' around the grid position changes.
    ''' </summary>
    Sub ErsalExcil2()
        Dim avali As Boolean = False
        Dim asli As Boolean = False
        ' The RowCount guard means an empty grid leaves avali False, which ends in the error
        ' message below.
        If Form_entakhab_hasab_vabaste1.DataGridView1.RowCount > 0 Then


            ' Setting Row and CurrentColumn is wrapped in an empty Catch, so if the grid rejects
            ' the position the check-box scan still runs.
            Try
                Form_entakhab_hasab_vabaste1.DataGridView1.Row = -2
                Form_entakhab_hasab_vabaste1.DataGridView1.CurrentColumn = Form_entakhab_hasab_vabaste1.DataGridView1.RootTable.Columns(1)
            Catch ex As Exception

            End Try
            ' Stops at the first checked row; only whether any row is checked matters here, not
            ' which one.
            For i As Integer = 0 To Form_entakhab_hasab_vabaste1.DataGridView1.RowCount - 1

                If Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(6).Value = True Then
                    avali = True
                    Exit For

                End If

            Next

        End If
        ' Same scan for main accounts; asli decides below whether each dependent export is
        ' repeated for every checked main account.
        If Form_entakhab_hasab_asli.DataGridView1.RowCount > 0 Then
            Try

                Form_entakhab_hasab_asli.DataGridView1.Row = -2
                Form_entakhab_hasab_asli.DataGridView1.CurrentColumn = Form_entakhab_hasab_asli.DataGridView1.RootTable.Columns(1)

            Catch ex As Exception

            End Try
            For i As Integer = 0 To Form_entakhab_hasab_asli.DataGridView1.RowCount - 1

                If Form_entakhab_hasab_asli.DataGridView1.GetRow(i).Cells(11).Value = True Then
                    asli = True
                    Exit For

                End If


            Next
        End If
        ' A checked main account alone is not enough: with no dependent row checked, nothing is
        ' exported.
        If avali = False Then


            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Nothing)

        Else
            With SaveFileDialog1

                .Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
                .FilterIndex = 1
                .Title = "ارسال به اکسل"

            End With

            ' Nested loops: with 2 checked main rows and 3 checked dependent rows, db_show and the
            ' export run 2 × 3 = 6 times, each dependent row reusing the current main row's g1 to
            ' t12.
            If asli = True Then
                For j = 0 To Form_entakhab_hasab_asli.DataGridView1.RowCount - 1
                    SaveFileDialog1.FileName = ""
                    If Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(11).Value = True Then
                        ' These are implicit string-to-Integer conversions. An empty or
                        ' non-numeric cell throws, which ends the whole run and is reported by
                        ' the caller's Catch.
                        g1 = Trim(Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(6).Value.ToString())
                        k1 = Trim(Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(7).Value.ToString())
                        m1 = Trim(Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(8).Value.ToString())
                        t1 = Trim(Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(9).Value.ToString())
                        t12 = Trim(Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(10).Value.ToString())

                        ' TextBoxX1 and TextBoxX2 take the main row's first two cells as trimmed
                        ' text, and each later checked main row overwrites them.
                        TextBoxX1.Text = Trim(Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(0).Value.ToString())
                        TextBoxX2.Text = Trim(Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(1).Value.ToString())

                        For i = 0 To Form_entakhab_hasab_vabaste1.DataGridView1.RowCount - 1

                            If Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(6).Value = True Then
                                ' Val reads the leading number of the text and yields 0 when there
                                ' is none, so an empty cell gives 0 rather than an error; "12abc"
                                ' gives 12. Assigning the resulting Double to the Integer cm
                                ' fields rounds it.
                                g = Val(Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(7).Value.ToString())
                                z = Val(Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(8).Value.ToString())
                                cm1 = Val(Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(9).Value.ToString())
                                cm2 = Val(Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(10).Value.ToString())
                                cm3 = Val(Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(11).Value.ToString())
                                ' TextBox5 gets the numeric value of cell 0, so "007" shows as 7,
                                ' while the export below passes cell 0's trimmed raw text.
                                TextBox5.Text = Val(Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(0).Value.ToString())
                                TextBox6.Text = Trim(Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(1).Value.ToString())
                                ' All codes for this row are assigned before db_show, and the
                                ' export follows it, so both calls run with the current row's
                                ' values already in place.
                                Form_Show_Dafater.db_show()

                                ' Arguments are dtxeil, an empty string, the row's trimmed cell 1,
                                ' then its trimmed cell 0.
                                ClsFunction.ExportToExceDaftar(dtxeil, "", Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(1).Value.ToString.Trim, Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(0).Value.ToString.Trim)


                            End If
                        Next
                    End If

                Next

            Else

                ' Without checked main accounts, each checked dependent row is exported once, and
                ' g1 to t12 keep whatever values they already held.
                For i = 0 To Form_entakhab_hasab_vabaste1.DataGridView1.RowCount - 1
                    SaveFileDialog1.FileName = ""
                    If Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(6).Value = True Then
                        g = Val(Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(7).Value.ToString())
                        z = Val(Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(8).Value.ToString())
                        cm1 = Val(Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(9).Value.ToString())
                        cm2 = Val(Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(10).Value.ToString())

                        cm3 = Val(Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(11).Value.ToString())
                        TextBox5.Text = Val(Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(0).Value.ToString())
                        TextBox6.Text = Trim(Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(1).Value.ToString())
                        Form_Show_Dafater.db_show()

                        ClsFunction.ExportToExceDaftar(dtxeil, "", Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(1).Value.ToString.Trim, Form_entakhab_hasab_vabaste1.DataGridView1.GetRow(i).Cells(0).Value.ToString.Trim)


                    End If
                Next
            End If
            ' Reached only if every export returned without throwing; an exception skips this
            ' message.
            Pmsgbox.ShowMessage(1, "ارسال به اکسل به اتمام رسید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Nothing)

        End If
    End Sub

    ''' <summary>
    ''' Entry point for the export. With NoeMali 1, salmali 1399 takes the first branch and 1398
    ''' takes the else branch; And evaluates both conditions.
    ''' </summary>
    Sub ErsalExcil()

        ' Only this combination uses Form_entakhab_hasab_vabaste1, with its check box in column 6.
        ' Every other case uses Form_entakhab_hasab_vabaste11, with its check box in column 5. Any
        ' exception from ErsalExcil2 is shown here as an error, and the completion message is not
        ' shown.
        If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
            Try
                ErsalExcil2()

            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Nothing)
            End Try
        Else
            Dim avali1 As Boolean = False
            Dim asli As Boolean = False
            ' Same scan as in ErsalExcil2, but on Form_entakhab_hasab_vabaste11, whose check box
            ' is in column 5.
            If Form_entakhab_hasab_vabaste11.DataGridView1.RowCount > 0 Then


                Try
                    Form_entakhab_hasab_vabaste11.DataGridView1.Row = -2

                    Form_entakhab_hasab_vabaste11.DataGridView1.CurrentColumn = Form_entakhab_hasab_vabaste11.DataGridView1.RootTable.Columns(1)
                Catch ex As Exception

                End Try

                For i As Integer = 0 To Form_entakhab_hasab_vabaste11.DataGridView1.RowCount - 1

                    If Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(5).Value = True Then
                        avali1 = True
                        Exit For

                    End If

                Next

            End If
            If Form_entakhab_hasab_asli.DataGridView1.RowCount > 0 Then
                Try
                    Form_entakhab_hasab_asli.DataGridView1.Row = -2
                    Form_entakhab_hasab_asli.DataGridView1.CurrentColumn = Form_entakhab_hasab_asli.DataGridView1.RootTable.Columns(1)

                Catch ex As Exception

                End Try
                For i As Integer = 0 To Form_entakhab_hasab_asli.DataGridView1.RowCount - 1

                    If Form_entakhab_hasab_asli.DataGridView1.GetRow(i).Cells(11).Value = True Then
                        asli = True
                        Exit For

                    End If


                Next
            End If

            If avali1 = False Then

                Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Nothing)

            Else
                With SaveFileDialog1

                    .Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
                    .FilterIndex = 1
                    .Title = "ارسال به اکسل"

                End With
                ' A failure here skips the remaining exports and is reported instead of the
                ' completion message below.
                Try


                    If asli = True Then
                        For j = 0 To Form_entakhab_hasab_asli.DataGridView1.RowCount - 1
                            SaveFileDialog1.FileName = ""
                            If Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(11).Value = True Then
                                ' An empty or non-numeric cell throws here, and the Catch below
                                ' reports it.
                                g1 = Trim(Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(6).Value.ToString())
                                k1 = Trim(Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(7).Value.ToString())
                                m1 = Trim(Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(8).Value.ToString())
                                t1 = Trim(Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(9).Value.ToString())
                                t12 = Trim(Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(10).Value.ToString())
                                TextBoxX1.Text = Trim(Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(0).Value.ToString())
                                TextBoxX2.Text = Trim(Form_entakhab_hasab_asli.DataGridView1.GetRow(j).Cells(1).Value.ToString())

                                For i = 0 To Form_entakhab_hasab_vabaste11.DataGridView1.RowCount - 1

                                    If Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(5).Value = True Then
                                        ' This grid's layout differs: g comes from cell 2, z from
                                        ' cell 0 and the TextBox5 number from cell 4; cm1 to cm3
                                        ' are not set on this path.
                                        g = Val(Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(2).Value.ToString())
                                        z = Val(Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(0).Value.ToString())
                                        TextBox5.Text = Val(Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(4).Value.ToString())
                                        TextBox6.Text = Trim(Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(1).Value.ToString())
                                        Form_Show_Dafater.db_show()
                                        ' The name and code passed to the export are cells 1 and
                                        ' 0, so here the code passed comes from the same cell that
                                        ' produced z.
                                        ClsFunction.ExportToExceDaftar(dtxeil, "", Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(1).Value.ToString.Trim, Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(0).Value.ToString.Trim)


                                    End If
                                Next
                            End If

                        Next

                    Else

                        For i = 0 To Form_entakhab_hasab_vabaste11.DataGridView1.RowCount - 1
                            SaveFileDialog1.FileName = ""
                            If Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(5).Value = True Then
                                g = Val(Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(2).Value.ToString())
                                z = Val(Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(0).Value.ToString())
                                TextBox5.Text = Val(Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(4).Value.ToString())
                                TextBox6.Text = Trim(Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(1).Value.ToString())
                                Form_Show_Dafater.db_show()

                                ClsFunction.ExportToExceDaftar(dtxeil, "", Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(1).Value.ToString.Trim, Form_entakhab_hasab_vabaste11.DataGridView1.GetRow(i).Cells(0).Value.ToString.Trim)

                            End If
                        Next
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Nothing)
                    Exit Sub
                End Try
                ' After the loop, TextBox5 and TextBox6 hold the last checked dependent row's
                ' values. While Form_MororHesab1 is visible and no main account is checked, that
                ' last row is shown and exported a second time.
                If Form_MororHesab1.Visible = True And asli = False Then


                    Form_Show_Dafater.db_show()
                    ClsFunction.ExportToExceDaftar(dtxeil, "", TextBox6.Text.Trim, TextBox5.Text.Trim)


                End If

                Pmsgbox.ShowMessage(1, "ارسال به اکسل به اتمام رسید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Nothing)

            End If

        End If
    End Sub
    ''' <summary>
    ''' Blocks opening the view when DatstrasiHesab has a matching restriction for the current user,
    ''' and otherwise shows SplashScreen1 modally. It relies on g, z, g1, k1, m1, t1 and t12 already
    ''' holding the selected account's codes.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click


        Dim dt_bast As New DataTable

        ' A row matches when code_v1 equals g and code_v2 equals z or is 0, or, for g1 above 0,
        ' when code_g and code_k match and deeper levels match down to the first one stored as 0.
        ' Example: code_v1 = 5 with code_v2 = 0 blocks every z under g = 5, and with g1 = 0 only
        ' the first two clauses can match. The t clause also needs code_t above 0, and the t2
        ' clause needs code_t2 above 0.
        dt_bast = DirectCast(objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & Replace(set_data.code, "'", "''") & "' and  ((" & "'" & g & "'" & "=code_v1 and " & "'" & z & "'=code_v2   ) or (" & "'" & g & "'" & "=code_v1 and  code_v2=0 )  or (  " & "'" & g1 & "'" & ">0 and  " & "'" & g1 & "'" & "=code_g   and " & "'" & k1 & "'" & "=code_k  and code_m=0 ) or (  " & "'" & g1 & "'" & ">0 and  " & "'" & g1 & "'" & "=code_g   and " & "'" & k1 & "'" & "=code_k and " & "'" & m1 & "'" & "=code_m and code_t=0 ) or (  " & "'" & g1 & "'" & ">0 and  " & "'" & g1 & "'" & "=code_g   and " & "'" & k1 & "'" & "=code_k and " & "'" & m1 & "'" & "=code_m  and " & "'" & t1 & "'" & "=code_t and code_t>0 and code_t2=0 )or (  " & "'" & g1 & "'" & ">0 and  " & "'" & g1 & "'" & "=code_g   and " & "'" & k1 & "'" & "=code_k and " & "'" & m1 & "'" & "=code_m  and " & "'" & t1 & "'" & "=code_t and " & "'" & t12 & "'" & "=code_t2 and code_t2>0 ))", ClsFunction.DataType.DataTable), DataTable)

        ' Any returned row counts as a restriction, so a non-empty result shows the error and
        ' leaves without opening anything.
        If dt_bast.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Nothing)

            Exit Sub
        Else

            ' noe is assigned before ShowDialog, which blocks until SplashScreen1 closes.
            SplashScreen1.noe = 23
            SplashScreen1.ShowDialog()

        End If

    End Sub
End Class
