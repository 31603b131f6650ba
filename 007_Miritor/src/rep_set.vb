Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Prepares a report before it is shown or printed (as calriro's rep_set): the font chosen in
''' Fensaro's settings on its fields, and the company database as the tables' log-on.
''' </summary>
Public Class rep_set
    Public Shared SizeFont As Integer = 7
    Public Shared NameFont As String = "A1Tahoma"

    Public Shared Sub seting(ByVal crReportDocument As ReportDocument)
        If NameFont.Trim <> "" Then
            Dim style As New Font(NameFont, If(SizeFont > 0, SizeFont, 7))
            For Each obj As ReportObject In crReportDocument.ReportDefinition.ReportObjects
                If TypeOf obj Is FieldObject Then DirectCast(obj, FieldObject).ApplyFont(style)
            Next
        End If
        Dim connection As New ConnectionInfo
        Try
            connection.ServerName = set_data.con.DataSource
            connection.DatabaseName = set_data.con.Database
        Catch ex As Exception
        End Try
        For Each table As Table In crReportDocument.Database.Tables
            Dim info As TableLogOnInfo = table.LogOnInfo
            info.ConnectionInfo = connection
            table.ApplyLogOnInfo(info)
            table.Location = connection.DatabaseName & ".dbo." & table.Location.Substring(table.Location.LastIndexOf(".") + 1)
        Next
    End Sub
End Class
