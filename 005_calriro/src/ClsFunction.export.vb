Option Compare Text
' Excel exports the forms call beside ExportToExcelKoli: a table as it stands, or a Janus grid's
' visible columns and record rows. All go through ToExcel.
Partial Public Class ClsFunction

    ''' <summary>Shows a table in a new Excel workbook under the title.</summary>
    Public Shared Sub ExportToExcel2(ByVal dt As DataTable, ByVal title As String)
        ToExcel(dt, title, "", "")
    End Sub

    ''' <summary>Shows a table in a new Excel workbook under the title.</summary>
    Public Shared Sub ExportToExcelDt(ByVal dt As DataTable, ByVal title As String)
        ToExcel(dt, title, "", "")
    End Sub

    ''' <summary>Shows a Janus grid's visible columns and record rows in a new Excel workbook.</summary>
    Public Shared Sub ExportToExcelDgGridEXKoli(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal title As String)
        ToExcel(GridExTable(grid), title, "", "")
    End Sub

    ''' <summary>
    ''' Exports the receipt list: the given table when it holds rows, else the list form's grid
    ''' (Form_Kh_DaryaftListA.GridEX1), which is what the form passes an empty table for.
    ''' </summary>
    Public Shared Sub ExportToExcelDgDaryaftlist(ByVal dt As DataTable, ByVal title As String)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then dt = GridExTable(Form_Kh_DaryaftListA.GridEX1)
        ToExcel(dt, title, "", "")
    End Sub

    Private Shared Function GridExTable(ByVal grid As Janus.Windows.GridEX.GridEX) As DataTable
        Dim dt As New DataTable
        Dim cols As New List(Of Janus.Windows.GridEX.GridEXColumn)
        For Each col As Janus.Windows.GridEX.GridEXColumn In grid.RootTable.Columns
            If col.Visible Then
                cols.Add(col)
                dt.Columns.Add(If(col.Caption = "", col.Key, col.Caption) & If(dt.Columns.Contains(If(col.Caption = "", col.Key, col.Caption)), "_" & cols.Count, ""), GetType(Object))
            End If
        Next
        For Each row As Janus.Windows.GridEX.GridEXRow In grid.GetRows()
            If row.RowType <> Janus.Windows.GridEX.RowType.Record Then Continue For
            Dim values As New List(Of Object)
            For Each col In cols
                values.Add(row.Cells(col).Value)
            Next
            dt.Rows.Add(values.ToArray)
        Next
        Return dt
    End Function
End Class
