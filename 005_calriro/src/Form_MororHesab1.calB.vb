Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine

Partial Class Form_MororHesab1

    ''' <summary>
    ''' Prints the account review as it stands in GridEX1 (the rows the filter form loaded), through
    ''' the report viewer, with the organisation's name and today's date.
    ''' </summary>
    Private Sub print()
        Dim dt As DataTable = Nothing
        If TypeOf GridEX1.DataSource Is DataTable Then
            dt = DirectCast(GridEX1.DataSource, DataTable)
        ElseIf TypeOf GridEX1.DataSource Is DataView Then
            dt = DirectCast(GridEX1.DataSource, DataView).ToTable
        End If
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub

        Dim report As New ReportDocument
        report.SetDataSource(dt)
        report.SetParameterValue("name_sh", name_shercat)
        report.SetParameterValue("tarikh", date_roze)
        chap_samat = True
        Form_gozaresh.CrystalReportViewer1.ReportSource = report
        Form_gozaresh.ShowDialog()
        chap_samat = False
    End Sub

End Class
