' Prints and exports receipt records listed in GridEX1 through two Crystal report classes,
' mosharekat and mosharekatA. The two menu handlers preview one report for the grid's current row
' in Form_gozaresh. chpBasarbargMostagim and chpBedonsarbargMostagim instead send one report per
' checked row straight to the printer. Every print path runs only when set_narmafzar.NoeMali is 4,
' and each follows one pattern: grid cells 11 and 12 look up the matching zirgroh_vabaste row, an
' adamchapgovahi of '1' blocks printing, and cells 1 and 6 to 12 fill the report parameter and
' record filter. Only the preview handlers read and raise the PrintOragM print counter, and
' clearing the grid from the text box makes the export and batch print paths find no rows.
Option Compare Text
Imports mivirel.Reports
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Form_Kh_DaryaftList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Form-level table that the batch print methods reuse for each row's adamchapgovahi lookup;
    ''' the preview handlers declare their own local dt, which hides this field inside them.
    ''' </summary>
    Public dt As DataTable

    ''' <summary>
    ''' Previews the mosharekat report for the grid's current row, after checking that printing is
    ''' allowed for it and asking before a reprint, then raises that row's PrintOragM by one.
    ''' Nothing happens unless NoeMali is 4.
    ''' </summary>
    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripMenuItem12.Click


        Try
            If set_narmafzar.NoeMali = 4 Then
                ' The column is added before the later select and update read PrintOragM; NOT NULL
                ' DEFAULT(0) gives rows that existed before it a counter of 0.
                objDbfunctions.FunQry(" ALTER  TABLE  zirgroh_vabaste  ADD   PrintOragM    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                Dim dt As New DataTable

                ' Val turns each cell's text into a number before it is quoted into the query, so
                ' "12abc" becomes 12 and an empty cell becomes 0; cell 11 gives code_groh and cell
                ' 12 gives code_m.
                dt = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and   code_groh='" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString) & "' and code_m='" & (Val(GridEX1.CurrentRow.Cells(12).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)
                ' Any adamchapgovahi='1' row for this code pair ends the handler with an error
                ' message and no preview.
                If dt.Rows.Count > 0 Then

                    Pmsgbox.ShowMessage(1, "چاپ برای شخص فوق غیر فعال هست", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Exit Sub
                End If
                ' A counter above zero means an earlier preview already raised it for this code
                ' pair.
                dt = objDbfunctions.FunQry("select   PrintOragM from zirgroh_vabaste where PrintOragM>0 and  code_groh='" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString) & "' and code_m='" & (Val(GridEX1.CurrentRow.Cells(12).Value.ToString)) & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    ' Answering No ends the handler; any other answer goes on to the preview.
                    If (Pmsgbox.ShowMessage(1, "فرم فوق قبلا چاپ شده آیا می خواید چاپ مجدد انجام شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)) = Windows.Forms.DialogResult.No Then Exit Sub

                End If
                Dim frmMosharexat = New mosharekat
                ' The filter keeps rows whose code_d is nonzero, or zero with noe other than 3,
                ' that match the five set_data codes, whose seven daramad codes equal cells 6 to
                ' 12 in order, and whose vaziat is neither 'bargashti' nor 'odati'. For example,
                ' cells 6 to 12 holding 1,2,3,4,5,7,9 give code_g_daramad=1 up to
                ' code_gv_daramad=7 and code_zv_daramad=9.
                frmMosharexat.RecordSelectionFormula = "  ({daryaftmaliprint.code_d}<>0 or  ({daryaftmaliprint.code_d}=0 and  {daryaftmaliprint.noe}<>3)) and  {daryaftmaliprint.code_a}='" & set_data.code_a & "'  and {daryaftmaliprint.code_sh}='" & set_data.code_sh & "' and {daryaftmaliprint.code_b}='" & set_data.code_b & "' and {daryaftmaliprint.code_da}='" & set_data.code_da & "' and {daryaftmaliprint.code_dy}='" & set_data.code_dy & "'  and {daryaftmaliprint.code_g_daramad}=" & Val(GridEX1.CurrentRow.Cells(6).Value.ToString) & "  and {daryaftmaliprint.code_k_daramad}=" & Val(GridEX1.CurrentRow.Cells(7).Value.ToString) & " and {daryaftmaliprint.code_m_daramad}=" & Val(GridEX1.CurrentRow.Cells(8).Value.ToString) & " and {daryaftmaliprint.code_t_daramad}=" & Val(GridEX1.CurrentRow.Cells(9).Value.ToString) & " and {daryaftmaliprint.code_t2_daramad}=" & Val(GridEX1.CurrentRow.Cells(10).Value.ToString) & "  and {daryaftmaliprint.code_gv_daramad}=" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString) & " and {daryaftmaliprint.code_zv_daramad}=" & Val(GridEX1.CurrentRow.Cells(12).Value.ToString) & " and {daryaftmaliprint.vaziat}<>'bargashti'  and {daryaftmaliprint.vaziat}<>'odati'  "
                Dim tit As String = Trim(GridEX1.CurrentRow.Cells(1).Value.ToString)
                ' The trimmed text of cell 1 fills the report parameter noenoma.
                frmMosharexat.SetParameterValue("noenoma", tit)
                Form_gozaresh.CrystalReportViewer1.ReportSource = frmMosharexat
                ' ShowDialog blocks until the viewer closes, so the report is detached from the
                ' viewer only after that, and only then closed and disposed.
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                frmMosharexat.Close()
                frmMosharexat.Dispose()
                ' The counter rises once the viewer closes, whether or not the user printed from
                ' it, so the next call for this code pair asks about a reprint.
                objDbfunctions.FunQry("update zirgroh_vabaste set   PrintOragM=PrintOragM+1  where  code_groh='" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString) & "' and code_m='" & (Val(GridEX1.CurrentRow.Cells(12).Value.ToString)) & "'  ", ClsFunction.DataType.DataTable)
                Exit Sub
            End If
        Catch ex As Exception
            ' With no current row, reading CurrentRow.Cells throws, and this branch shows a
            ' select-a-row message instead of the exception text.
            If GridEX1.CurrentRow Is Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Same flow as the mosharekat handler but previews mosharekatA; both handlers read and raise
    ''' the same PrintOragM counter.
    ''' </summary>
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        Try
            If set_narmafzar.NoeMali = 4 Then
                objDbfunctions.FunQry(" ALTER  TABLE  zirgroh_vabaste  ADD   PrintOragM    int   NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
                Dim dt As New DataTable

                dt = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and   code_groh='" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString) & "' and code_m='" & (Val(GridEX1.CurrentRow.Cells(12).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then

                    Pmsgbox.ShowMessage(1, "چاپ برای شخص فوق غیر فعال هست", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Exit Sub
                End If
                dt = objDbfunctions.FunQry("select   PrintOragM from zirgroh_vabaste where PrintOragM>0 and  code_groh='" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString) & "' and code_m='" & (Val(GridEX1.CurrentRow.Cells(12).Value.ToString)) & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    If (Pmsgbox.ShowMessage(1, "فرم فوق قبلا چاپ شده آیا می خواید چاپ مجدد انجام شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)) = Windows.Forms.DialogResult.No Then Exit Sub

                End If
                Dim frmMosharexat = New mosharekatA
                frmMosharexat.RecordSelectionFormula = "  ({daryaftmaliprint.code_d}<>0 or  ({daryaftmaliprint.code_d}=0 and  {daryaftmaliprint.noe}<>3)) and  {daryaftmaliprint.code_a}='" & set_data.code_a & "'  and {daryaftmaliprint.code_sh}='" & set_data.code_sh & "' and {daryaftmaliprint.code_b}='" & set_data.code_b & "' and {daryaftmaliprint.code_da}='" & set_data.code_da & "' and {daryaftmaliprint.code_dy}='" & set_data.code_dy & "'  and {daryaftmaliprint.code_g_daramad}=" & Val(GridEX1.CurrentRow.Cells(6).Value.ToString) & "  and {daryaftmaliprint.code_k_daramad}=" & Val(GridEX1.CurrentRow.Cells(7).Value.ToString) & " and {daryaftmaliprint.code_m_daramad}=" & Val(GridEX1.CurrentRow.Cells(8).Value.ToString) & " and {daryaftmaliprint.code_t_daramad}=" & Val(GridEX1.CurrentRow.Cells(9).Value.ToString) & " and {daryaftmaliprint.code_t2_daramad}=" & Val(GridEX1.CurrentRow.Cells(10).Value.ToString) & "  and {daryaftmaliprint.code_gv_daramad}=" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString) & " and {daryaftmaliprint.code_zv_daramad}=" & Val(GridEX1.CurrentRow.Cells(12).Value.ToString) & " and {daryaftmaliprint.vaziat}<>'bargashti'  and {daryaftmaliprint.vaziat}<>'odati'  "
                Dim tit As String = Trim(GridEX1.CurrentRow.Cells(1).Value.ToString)
                frmMosharexat.SetParameterValue("noenoma", tit)
                Form_gozaresh.CrystalReportViewer1.ReportSource = frmMosharexat
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                frmMosharexat.Close()
                frmMosharexat.Dispose()
                objDbfunctions.FunQry("update zirgroh_vabaste set   PrintOragM=PrintOragM+1  where  code_groh='" & Val(GridEX1.CurrentRow.Cells(11).Value.ToString) & "' and code_m='" & (Val(GridEX1.CurrentRow.Cells(12).Value.ToString)) & "'  ", ClsFunction.DataType.DataTable)
                Exit Sub
            End If
        Catch ex As Exception
            If GridEX1.CurrentRow Is Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Prints the mosharekat report for every row whose cell 18 is True, with no preview and
    ''' without reading or raising PrintOragM.
    ''' </summary>
    Public Sub chpBasarbargMostagim()
        ' An error on one row ends the whole loop with an error message, and later marked rows
        ' are not printed.
        Try
            ' And evaluates both sides; when NoeMali is not 4 or the grid is empty, nothing runs
            ' and no message shows.
            If set_narmafzar.NoeMali = 4 And GridEX1.RowCount > 0 Then
                Try
                    ' The empty Catch lets the loop run even if the grid rejects this row value.
                    GridEX1.Row = -3
                Catch ex As Exception

                End Try

                Dim i As Integer = 0
                Dim axTprt As Boolean = False
                For i = 0 To GridEX1.RowCount - 1
                    ' Cell 18 holds the row's check mark; a value that cannot be compared with
                    ' True throws and ends the whole loop in the outer Catch.
                    If (GridEX1.GetRow(i).Cells(18).Value) = True Then
                        dt = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and   code_groh='" & Val(GridEX1.GetRow(i).Cells(11).Value.ToString) & "' and code_m='" & (Val(GridEX1.GetRow(i).Cells(12).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            ' Jumps to the label just before Next, so a blocked row is skipped
                            ' with no message and the loop moves to the next row.
                            GoTo laX1
                        End If
                        Dim frmMosharexat = New mosharekat
                        frmMosharexat.RecordSelectionFormula = "  ({daryaftmaliprint.code_d}<>0 or  ({daryaftmaliprint.code_d}=0 and  {daryaftmaliprint.noe}<>3)) and  {daryaftmaliprint.code_a}='" & set_data.code_a & "'  and {daryaftmaliprint.code_sh}='" & set_data.code_sh & "' and {daryaftmaliprint.code_b}='" & set_data.code_b & "' and {daryaftmaliprint.code_da}='" & set_data.code_da & "' and {daryaftmaliprint.code_dy}='" & set_data.code_dy & "'  and {daryaftmaliprint.code_g_daramad}=" & Val(GridEX1.GetRow(i).Cells(6).Value.ToString) & "  and {daryaftmaliprint.code_k_daramad}=" & Val(GridEX1.GetRow(i).Cells(7).Value.ToString) & " and {daryaftmaliprint.code_m_daramad}=" & Val(GridEX1.GetRow(i).Cells(8).Value.ToString) & " and {daryaftmaliprint.code_t_daramad}=" & Val(GridEX1.GetRow(i).Cells(9).Value.ToString) & " and {daryaftmaliprint.code_t2_daramad}=" & Val(GridEX1.GetRow(i).Cells(10).Value.ToString) & "  and {daryaftmaliprint.code_gv_daramad}=" & Val(GridEX1.GetRow(i).Cells(11).Value.ToString) & " and {daryaftmaliprint.code_zv_daramad}=" & Val(GridEX1.GetRow(i).Cells(12).Value.ToString) & " and {daryaftmaliprint.vaziat}<>'bargashti'  and {daryaftmaliprint.vaziat}<>'odati'  "
                        Dim tit As String = Trim(GridEX1.GetRow(i).Cells(1).Value.ToString)
                        frmMosharexat.SetParameterValue("noenoma", tit)
                        ' Crystal's PrintToPrinter arguments here ask for two collated copies of
                        ' pages 1 to 1000 on the report's printer.
                        frmMosharexat.PrintToPrinter(2, True, 1, 1000)
                        frmMosharexat.Close()
                        frmMosharexat.Dispose()
                        ' Set only after a row has actually been sent to the printer.
                        axTprt = True
                    End If

laX1:
                Next
                ' When rows were checked but every one was blocked, axTprt stays False and the
                ' same select-a-row error shows as when nothing was checked.
                If axTprt Then
                    Pmsgbox.ShowMessage(1, "چاپ به اتمام رسید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Else
                    Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب کنید", "خظا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                End If
            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End Try
    End Sub

    ''' <summary>
    ''' Same loop as chpBasarbargMostagim but with mosharekatA; it too skips blocked rows silently
    ''' and leaves PrintOragM untouched.
    ''' </summary>
    Public Sub chpBedonsarbargMostagim()
        Try
            If set_narmafzar.NoeMali = 4 And GridEX1.RowCount > 0 Then
                Try
                    GridEX1.Row = -3
                Catch ex As Exception

                End Try

                Dim i As Integer = 0
                Dim axTprt As Boolean = False
                For i = 0 To GridEX1.RowCount - 1
                    If (GridEX1.GetRow(i).Cells(18).Value) = True Then
                        dt = objDbfunctions.FunQry("select   adamchapgovahi from zirgroh_vabaste where adamchapgovahi='1' and   code_groh='" & Val(GridEX1.GetRow(i).Cells(11).Value.ToString) & "' and code_m='" & (Val(GridEX1.GetRow(i).Cells(12).Value.ToString)) & "' ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            GoTo la2
                        End If
                        Dim frmMosharexat = New mosharekatA
                        ' This builds the mosharekatA report with the same filter as
                        ' chpBasarbargMostagim.
                        frmMosharexat.RecordSelectionFormula = "  ({daryaftmaliprint.code_d}<>0 or  ({daryaftmaliprint.code_d}=0 and  {daryaftmaliprint.noe}<>3)) and  {daryaftmaliprint.code_a}='" & set_data.code_a & "'  and {daryaftmaliprint.code_sh}='" & set_data.code_sh & "' and {daryaftmaliprint.code_b}='" & set_data.code_b & "' and {daryaftmaliprint.code_da}='" & set_data.code_da & "' and {daryaftmaliprint.code_dy}='" & set_data.code_dy & "'  and {daryaftmaliprint.code_g_daramad}=" & Val(GridEX1.GetRow(i).Cells(6).Value.ToString) & "  and {daryaftmaliprint.code_k_daramad}=" & Val(GridEX1.GetRow(i).Cells(7).Value.ToString) & " and {daryaftmaliprint.code_m_daramad}=" & Val(GridEX1.GetRow(i).Cells(8).Value.ToString) & " and {daryaftmaliprint.code_t_daramad}=" & Val(GridEX1.GetRow(i).Cells(9).Value.ToString) & " and {daryaftmaliprint.code_t2_daramad}=" & Val(GridEX1.GetRow(i).Cells(10).Value.ToString) & "  and {daryaftmaliprint.code_gv_daramad}=" & Val(GridEX1.GetRow(i).Cells(11).Value.ToString) & " and {daryaftmaliprint.code_zv_daramad}=" & Val(GridEX1.GetRow(i).Cells(12).Value.ToString) & " and {daryaftmaliprint.vaziat}<>'bargashti'  and {daryaftmaliprint.vaziat}<>'odati'  "
                        Dim tit As String = Trim(GridEX1.GetRow(i).Cells(1).Value.ToString)
                        frmMosharexat.SetParameterValue("noenoma", tit)
                        frmMosharexat.PrintToPrinter(2, True, 1, 1000)
                        frmMosharexat.Close()
                        frmMosharexat.Dispose()
                        axTprt = True
                    End If

la2:
                Next
                ' The closing message depends only on whether at least one checked row printed.
                If axTprt Then
                    Pmsgbox.ShowMessage(1, "چاپ به اتمام رسید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Else
                    Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب کنید", "خظا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                End If
            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End Try
    End Sub

    Private Sub چاپمستقیمباسربرکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپمستقیمباسربرکToolStripMenuItem.Click

        ' noe is set before ShowDialog so the value is in place when the dialog opens; 31 here and
        ' 32 in the next handler are the only difference between the two.
        SplashScreen1.noe = 31
        SplashScreen1.ShowDialog()

    End Sub

    Private Sub چاپمستقیمبدونسربرگToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles چاپمستقیمبدونسربرگToolStripMenuItem.Click

        SplashScreen1.noe = 32
        SplashScreen1.ShowDialog()

    End Sub

    Private Sub ToolStripButton3_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        ' Export runs only when the grid has at least one row, which is not the case after the
        ' text box has cleared its data source.
        If GridEX1.RowCount < 1 Then Exit Sub

        Dim zsj As DataTable = New DataTable
        ClsFunction.ExportToExcelDgGridEXKoli(GridEX1, "")
    End Sub

    Private Sub TextboxX_fensaro1_KeyUp(sender As Object, e As KeyEventArgs) Handles TextboxX_fensaro1.KeyUp

        ' Every key release in the text box detaches the grid's data, so it shows no rows until it
        ' is bound again, and the export and batch print methods then find nothing to act on.
        GridEX1.DataSource = Nothing
    End Sub
End Class
