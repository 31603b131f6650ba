' Copies the visible, titled columns of DataGridView2 into the first sheet of a new Excel workbook
' and then shows Excel. Headers go in row 1 and grid rows follow below. The thread culture is
' switched to en-US for the Excel calls and always restored afterwards.
Imports System.Data.OleDb

Partial Public Class M_Frm_As_Pardakht_Hogog_Per1A
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' An empty grid returns before Excel is started.
        If (Me.DataGridView2.Rows.Count < 1) Then Exit Sub
        Dim CultureXls As System.Globalization.CultureInfo = System.Threading.Thread.CurrentThread.CurrentCulture
        Try
            Dim ExcelObj As Microsoft.Office.Interop.Excel.ApplicationClass
            Dim i, j As Integer
            ' The previous culture, saved above, is put back in Finally even if an Excel call
            ' throws.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            ExcelObj = New Microsoft.Office.Interop.Excel.ApplicationClass
            ExcelObj.UserControl = True
            ExcelObj.Workbooks.Add()
            Dim xlSheet As Object
            xlSheet = ExcelObj.Sheets(1)
            j = 1
            For i = 1 To Me.DataGridView2.Columns.Count
                If Me.DataGridView2.Columns(i - 1).Visible = True And Me.DataGridView2.Columns(i - 1).HeaderText <> "" Then
                    xlSheet.cells(1, j) = Me.DataGridView2.Columns(i - 1).HeaderText
                    j = j + 1
                End If
            Next
            j = 1
            For i = 0 To Me.DataGridView2.Columns.Count - 1
                ' This uses the same filter as the header loop, so data stays under its header. If
                ' grid column 0 is hidden, grid column 1 fills sheet column 1.
                If Me.DataGridView2.Columns(i).HeaderText <> "" And Me.DataGridView2.Columns(i).Visible = True Then
                    ' Grid row 0 lands on sheet row 2, just below the header row.
                    For inxRow As Integer = 2 To Me.DataGridView2.RowCount + 1
                        xlSheet.cells(inxRow, j) = Me.DataGridView2.Rows(inxRow - 2).Cells(i).Value
                    Next
                    j = j + 1
                End If
            Next
            xlSheet = Nothing
            ExcelObj.Visible = True
        Catch ex As Exception
        Finally
            System.Threading.Thread.CurrentThread.CurrentCulture = CultureXls
        End Try
    End Sub

End Class
