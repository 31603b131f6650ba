' Prints Crystal reports for rows of a Janus GridEX list, either the current row through a modal
' viewer or every ticked row straight to the printer, and exports the grid. Each print path runs
' only when set_narmafzar.NoeMali is 4. It builds a record selection formula from the global
' set_data codes plus cells 6 to 12 of the row and passes cell 1 as the noenoma parameter. It
' skips rows whose zirgroh_vabaste entry, matched by cells 11 and 12, has adamchapgovahi set to
' '1'. The single-row handlers also keep a PrintOragM counter in zirgroh_vabaste: they ask before
' a reprint and raise the counter after the viewer closes, while the batch methods neither check
' nor change it. Paired handlers and batch methods differ only in using the mosharekat or
' mosharekatA report class.
Option Compare Text
Imports Janus.Windows.GridEX
Imports System.data.OleDb
Imports Microsoft.VisualBasic
Imports CrystalDecisions.Shared
Imports System.Data
Imports System.Type
Imports calriro.ClsFunction
Partial Public Class Form_Kh_DaryaftListA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the result table for the batch print methods, which store each adamchapgovahi lookup
    ''' here. The two click handlers declare their own local dt that shadows this field, so their
    ''' queries leave it untouched.
    ''' </summary>
    Public dt As DataTable

    ''' <summary>
    ''' Prints the current grid row with the mosharekat report in a modal viewer. The order matters:
    ''' the block check comes first, then the reprint prompt, then the viewer, and the print counter
    ''' is raised only after the viewer closes. When NoeMali is not 4 the click does nothing.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        Try
            If set_narmafzar.NoeMali = 4 Then

                ' Adds the PrintOragM counter column with default 0, which the reprint check and
                ' the closing update read and write.
                objDbfunctions.FunQry(" ALTER  TABLE  zirgroh_vabaste  ADD   PrintOragM    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                Dim dt As New DataTable
                ' Val turns cells 11 and 12 into numbers before they are quoted, so a cell holding
                ' " 7" gives code_groh='7' and an empty cell gives '0'. If any matching
                ' zirgroh_vabaste row has adamchapgovahi='1', an error is shown and nothing is
                ' printed or counted.
                dt = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and   code_groh='" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString()) & "' and code_m='" & Val(GridEX1.CurrentRow.Cells(12).Value.ToString()) & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "چاپ برای شخص فوق غیر فعال هست", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Return
                End If
                ' A matching row with PrintOragM above 0 means the form was printed before. The
                ' user then gets a Yes/No question with Yes as the default button; No leaves
                ' without opening the viewer or raising the counter.
                dt = objDbfunctions.FunQry("select   PrintOragM from zirgroh_vabaste where PrintOragM>0 and  code_groh='" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString()) & "' and code_m='" & Val(GridEX1.CurrentRow.Cells(12).Value.ToString()) & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    If Pmsgbox.ShowMessage(1, "فرم فوق قبلا چاپ شده آیا می خواید چاپ مجدد انجام شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
                        Return
                    End If

                End If

                Dim Report_A As New mosharekat

                ' The formula keeps daryaftmaliprint records whose code_d is nonzero, or zero with
                ' noe other than 3: code_d 0 with noe 3 is dropped, while code_d 0 with noe 2 is
                ' kept. The five set_data codes are compared as quoted strings and the seven codes
                ' from cells 6 to 12 as unquoted numbers through Val. Records with vaziat
                ' 'bargashti' or 'odati' are excluded.
                Report_A.RecordSelectionFormula = "  ({daryaftmaliprint.code_d}<>0 or  ({daryaftmaliprint.code_d}=0 and  {daryaftmaliprint.noe}<>3)) and  {daryaftmaliprint.code_a}='" & set_data.code_a & "'  and {daryaftmaliprint.code_sh}='" & set_data.code_sh & "' and {daryaftmaliprint.code_b}='" & set_data.code_b & "' and {daryaftmaliprint.code_da}='" & set_data.code_da & "' and {daryaftmaliprint.code_dy}='" & set_data.code_dy & "'  and {daryaftmaliprint.code_g_daramad}=" & Val(GridEX1.CurrentRow.Cells(6).Value.ToString()) & "  and {daryaftmaliprint.code_k_daramad}=" & Val(GridEX1.CurrentRow.Cells(7).Value.ToString()) & " and {daryaftmaliprint.code_m_daramad}=" & Val(GridEX1.CurrentRow.Cells(8).Value.ToString()) & " and {daryaftmaliprint.code_t_daramad}=" & Val(GridEX1.CurrentRow.Cells(9).Value.ToString()) & " and {daryaftmaliprint.code_t2_daramad}=" & Val(GridEX1.CurrentRow.Cells(10).Value.ToString()) & "  and {daryaftmaliprint.code_gv_daramad}=" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString()) & " and {daryaftmaliprint.code_zv_daramad}=" & Val(GridEX1.CurrentRow.Cells(12).Value.ToString()) & " and {daryaftmaliprint.vaziat}<>'bargashti'  and {daryaftmaliprint.vaziat}<>'odati'  "


                Dim noenoma As String
                ' Cell 1 is trimmed and passed as the noenoma report parameter. A Nothing value
                ' here throws, and the catch below reports the error.
                noenoma = Trim(GridEX1.CurrentRow.Cells(1).Value.ToString())
                Report_A.SetParameterValue("noenoma", noenoma)
                ' ShowDialog blocks until the viewer is closed. Only then is the source cleared
                ' and the report closed and disposed, so the viewer does not keep pointing at a
                ' disposed document.
                Form_gozaresh.CrystalReportViewer1.ReportSource = Report_A
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                Report_A.Close()
                Report_A.Dispose()

                ' Raises the counter on every zirgroh_vabaste row with these two codes. It runs
                ' whenever the viewer closes, whether or not the user printed from it, and is
                ' skipped if any earlier step threw.
                objDbfunctions.FunQry("update zirgroh_vabaste set   PrintOragM=PrintOragM+1  where  code_groh='" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString()) & "' and code_m='" & Val(GridEX1.CurrentRow.Cells(12).Value.ToString()) & "'  ", ClsFunction.DataType.DataTable)
            End If
        Catch ex As Exception
            ' Every failure lands here. With no current row the message asks for a row
            ' selection; otherwise it shows the error itself.
            If GridEX1.CurrentRow Is Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Follows the same flow as the mosharekat handler (block check, reprint prompt, modal viewer,
    ''' counter increment) but with the mosharekatA report. Both handlers share one PrintOragM
    ''' counter per code pair, so printing with either one counts as a prior print for the other.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        Try
            If set_narmafzar.NoeMali = 4 Then

                objDbfunctions.FunQry(" ALTER  TABLE  zirgroh_vabaste  ADD   PrintOragM    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                Dim dt As New DataTable
                ' With no current row, this first cell access throws after the ALTER TABLE has
                ' already run, and the catch shows the select-a-row message.
                dt = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and   code_groh='" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString()) & "' and code_m='" & Val(GridEX1.CurrentRow.Cells(12).Value.ToString()) & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "چاپ برای شخص فوق غیر فعال هست", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Return
                End If
                dt = objDbfunctions.FunQry("select   PrintOragM from zirgroh_vabaste where PrintOragM>0 and  code_groh='" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString()) & "' and code_m='" & Val(GridEX1.CurrentRow.Cells(12).Value.ToString()) & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    If Pmsgbox.ShowMessage(1, "فرم فوق قبلا چاپ شده آیا می خواید چاپ مجدد انجام شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
                        Return
                    End If

                End If

                Dim Report_A As New mosharekatA

                Report_A.RecordSelectionFormula = "  ({daryaftmaliprint.code_d}<>0 or  ({daryaftmaliprint.code_d}=0 and  {daryaftmaliprint.noe}<>3)) and  {daryaftmaliprint.code_a}='" & set_data.code_a & "'  and {daryaftmaliprint.code_sh}='" & set_data.code_sh & "' and {daryaftmaliprint.code_b}='" & set_data.code_b & "' and {daryaftmaliprint.code_da}='" & set_data.code_da & "' and {daryaftmaliprint.code_dy}='" & set_data.code_dy & "'  and {daryaftmaliprint.code_g_daramad}=" & Val(GridEX1.CurrentRow.Cells(6).Value.ToString()) & "  and {daryaftmaliprint.code_k_daramad}=" & Val(GridEX1.CurrentRow.Cells(7).Value.ToString()) & " and {daryaftmaliprint.code_m_daramad}=" & Val(GridEX1.CurrentRow.Cells(8).Value.ToString()) & " and {daryaftmaliprint.code_t_daramad}=" & Val(GridEX1.CurrentRow.Cells(9).Value.ToString()) & " and {daryaftmaliprint.code_t2_daramad}=" & Val(GridEX1.CurrentRow.Cells(10).Value.ToString()) & "  and {daryaftmaliprint.code_gv_daramad}=" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString()) & " and {daryaftmaliprint.code_zv_daramad}=" & Val(GridEX1.CurrentRow.Cells(12).Value.ToString()) & " and {daryaftmaliprint.vaziat}<>'bargashti'  and {daryaftmaliprint.vaziat}<>'odati'  "


                Dim noenoma As String
                noenoma = Trim(GridEX1.CurrentRow.Cells(1).Value.ToString())
                Report_A.SetParameterValue("noenoma", noenoma)
                Form_gozaresh.CrystalReportViewer1.ReportSource = Report_A
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                Report_A.Close()
                Report_A.Dispose()
                objDbfunctions.FunQry("update zirgroh_vabaste set   PrintOragM=PrintOragM+1  where  code_groh='" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString()) & "' and code_m='" & Val(GridEX1.CurrentRow.Cells(12).Value.ToString()) & "'  ", ClsFunction.DataType.DataTable)

            End If
        Catch ex As Exception
            If GridEX1.CurrentRow Is Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End Try
    End Sub
    ''' <summary>
    ''' Sends every row ticked in cell 13 straight to the printer with the mosharekat report, with
    ''' no viewer. It neither reads nor raises PrintOragM and never asks about reprints, and blocked
    ''' rows are skipped without a message. Nothing happens when NoeMali is not 4 or the grid has no
    ''' rows.
    ''' </summary>
    Sub chpBasarbargMostagim()
        Try

            If set_narmafzar.NoeMali = 4 And GridEX1.RowCount > 0 Then
                Try
                    ' A failure while setting Row is swallowed, so the print loop still runs.
                    GridEX1.Row = -3
                Catch ex As Exception

                End Try

                Dim a As Integer = 0
                Dim chap_shode As Boolean = False
                For a = 0 To GridEX1.RowCount - 1
                    ' Any exception inside the loop ends it through the outer catch, which shows
                    ' the error. Rows already sent to the printer stay printed.
                    If GridEX1.GetRow(a).Cells(13).Value = True Then

                        ' The lookup result goes into the shared dt field; an empty result means
                        ' the row may be printed.
                        dt = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and   code_groh='" & Val(GridEX1.GetRow(a).Cells(11).Value.ToString()) & "' and code_m='" & Val(GridEX1.GetRow(a).Cells(12).Value.ToString()) & "' ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                        Else

                            Dim Report_A As New mosharekat

                            Report_A.RecordSelectionFormula = "  ({daryaftmaliprint.code_d}<>0 or  ({daryaftmaliprint.code_d}=0 and  {daryaftmaliprint.noe}<>3)) and  {daryaftmaliprint.code_a}='" & set_data.code_a & "'  and {daryaftmaliprint.code_sh}='" & set_data.code_sh & "' and {daryaftmaliprint.code_b}='" & set_data.code_b & "' and {daryaftmaliprint.code_da}='" & set_data.code_da & "' and {daryaftmaliprint.code_dy}='" & set_data.code_dy & "'  and {daryaftmaliprint.code_g_daramad}=" & Val(GridEX1.GetRow(a).Cells(6).Value.ToString()) & "  and {daryaftmaliprint.code_k_daramad}=" & Val(GridEX1.GetRow(a).Cells(7).Value.ToString()) & " and {daryaftmaliprint.code_m_daramad}=" & Val(GridEX1.GetRow(a).Cells(8).Value.ToString()) & " and {daryaftmaliprint.code_t_daramad}=" & Val(GridEX1.GetRow(a).Cells(9).Value.ToString()) & " and {daryaftmaliprint.code_t2_daramad}=" & Val(GridEX1.GetRow(a).Cells(10).Value.ToString()) & "  and {daryaftmaliprint.code_gv_daramad}=" & Val(GridEX1.GetRow(a).Cells(11).Value.ToString()) & " and {daryaftmaliprint.code_zv_daramad}=" & Val(GridEX1.GetRow(a).Cells(12).Value.ToString()) & " and {daryaftmaliprint.vaziat}<>'bargashti'  and {daryaftmaliprint.vaziat}<>'odati'  "
                            Dim noenoma As String
                            noenoma = Trim(GridEX1.GetRow(a).Cells(1).Value.ToString())
                            Report_A.SetParameterValue("noenoma", noenoma)

                            ' PrintToPrinter(2, True, 1, 1000) prints two collated copies of pages
                            ' 1 to 1000 with no preview, once for each printable row.
                            Report_A.PrintToPrinter(2, True, 1, 1000)
                            Report_A.Close()
                            Report_A.Dispose()
                            ' chap_shode becomes True only when at least one row was printed. If every
                            ' ticked row was blocked, the closing message asks the user to select
                            ' a row.
                            chap_shode = True
                        End If
                    End If
                Next
                If chap_shode = True Then

                    Pmsgbox.ShowMessage(1, "چاپ به اتمام رسید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Else
                    Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب کنید", "خظا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If


            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try

    End Sub
    ''' <summary>
    ''' The body matches chpBasarbargMostagim line for line, except that it prints the
    ''' mosharekatA report, as ToolStripMenuItem13_Click shows it.
    ''' </summary>
    Sub chpBedonsarbargMostagim()


        Try

            If set_narmafzar.NoeMali = 4 And GridEX1.RowCount > 0 Then
                Try
                    GridEX1.Row = -3
                Catch ex As Exception

                End Try

                Dim a As Integer = 0
                Dim chap_shode As Boolean = False
                ' The index runs from 0 to RowCount minus 1, so a three-row grid visits rows 0, 1
                ' and 2 and reads cell 13 of each one.
                For a = 0 To GridEX1.RowCount - 1
                    If GridEX1.GetRow(a).Cells(13).Value = True Then

                        ' As in the mosharekat batch, blocked rows leave their lookup in the
                        ' shared dt field and are passed over silently.
                        dt = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and   code_groh='" & Val(GridEX1.GetRow(a).Cells(11).Value.ToString()) & "' and code_m='" & Val(GridEX1.GetRow(a).Cells(12).Value.ToString()) & "' ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                        Else

                            Dim Report_A As New mosharekatA

                            Report_A.RecordSelectionFormula = "  ({daryaftmaliprint.code_d}<>0 or  ({daryaftmaliprint.code_d}=0 and  {daryaftmaliprint.noe}<>3)) and  {daryaftmaliprint.code_a}='" & set_data.code_a & "'  and {daryaftmaliprint.code_sh}='" & set_data.code_sh & "' and {daryaftmaliprint.code_b}='" & set_data.code_b & "' and {daryaftmaliprint.code_da}='" & set_data.code_da & "' and {daryaftmaliprint.code_dy}='" & set_data.code_dy & "'  and {daryaftmaliprint.code_g_daramad}=" & Val(GridEX1.GetRow(a).Cells(6).Value.ToString()) & "  and {daryaftmaliprint.code_k_daramad}=" & Val(GridEX1.GetRow(a).Cells(7).Value.ToString()) & " and {daryaftmaliprint.code_m_daramad}=" & Val(GridEX1.GetRow(a).Cells(8).Value.ToString()) & " and {daryaftmaliprint.code_t_daramad}=" & Val(GridEX1.GetRow(a).Cells(9).Value.ToString()) & " and {daryaftmaliprint.code_t2_daramad}=" & Val(GridEX1.GetRow(a).Cells(10).Value.ToString()) & "  and {daryaftmaliprint.code_gv_daramad}=" & Val(GridEX1.GetRow(a).Cells(11).Value.ToString()) & " and {daryaftmaliprint.code_zv_daramad}=" & Val(GridEX1.GetRow(a).Cells(12).Value.ToString()) & " and {daryaftmaliprint.vaziat}<>'bargashti'  and {daryaftmaliprint.vaziat}<>'odati'  "
                            Dim noenoma As String
                            noenoma = Trim(GridEX1.GetRow(a).Cells(1).Value.ToString())
                            Report_A.SetParameterValue("noenoma", noenoma)

                            Report_A.PrintToPrinter(2, True, 1, 1000)
                            Report_A.Close()
                            Report_A.Dispose()
                            chap_shode = True
                        End If
                    End If
                Next
                If chap_shode = True Then

                    Pmsgbox.ShowMessage(1, "چاپ به اتمام رسید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Else
                    Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب کنید", "خظا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If


            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try
    End Sub
    ''' <summary>
    ''' Sets SplashScreen1.noe to 31 before the modal ShowDialog, so the value is already in place
    ''' when that form opens. This handler prints nothing itself.
    ''' </summary>
    Private Sub چاپمستقیمباسربرکToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles چاپمستقیمباسربرکToolStripMenuItem.Click
        SplashScreen1.noe = 31
        SplashScreen1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same as the handler above, but with noe set to 32 before the form is shown.
    ''' </summary>
    Private Sub چاپمستقیمبدونسربرگToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles چاپمستقیمبدونسربرگToolStripMenuItem.Click
        SplashScreen1.noe = 32
        SplashScreen1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns at once on an empty grid. Otherwise it passes a newly created DataTable with no
    ''' columns or rows and an empty string to ExportToExcelDgDaryaftlist.
    ''' </summary>
    Private Sub ToolStripButton3_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If GridEX1.RowCount < 1 Then Exit Sub
        Dim dat As New DataTable
        ClsFunction.ExportToExcelDgDaryaftlist(dat, "")

    End Sub

    ''' <summary>
    ''' DbShow1 runs on every key release in TextboxX_chekad1, including keys such as arrows that do
    ''' not change the text.
    ''' </summary>
    Private Sub TextboxX_chekad1_KeyUp(sender As Object, e As KeyEventArgs) Handles TextboxX_chekad1.KeyUp
        DbShow1()
    End Sub
End Class
