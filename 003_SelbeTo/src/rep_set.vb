Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Prepares a report before it is shown or printed, as the accounting module's rep_set does: the
''' report font on its fields, and the sign-in of every table to the reports database (the
''' session's connection, set_data.con).
''' </summary>
Public Module rep_set
    Public NameFont As String = "Tahoma"
    Public SizeFont As Integer = 7

    Public Sub seting(ByVal crReportDocument As ReportDocument)
        If NameFont.Trim <> "" Then
            Dim style As New Font(NameFont, SizeFont)
            For Each obj As ReportObject In crReportDocument.ReportDefinition.ReportObjects
                If TypeOf obj Is FieldObject Then DirectCast(obj, FieldObject).ApplyFont(style)
            Next
        End If
        Dim session As New SqlClient.SqlConnectionStringBuilder(set_data.con.ConnectionString)
        Dim connection As New ConnectionInfo
        connection.ServerName = session.DataSource
        connection.DatabaseName = session.InitialCatalog
        connection.UserID = session.UserID
        connection.Password = session.Password
        For Each table As Table In crReportDocument.Database.Tables
            Dim info As TableLogOnInfo = table.LogOnInfo
            info.ConnectionInfo = connection
            table.ApplyLogOnInfo(info)
        Next
    End Sub
End Module
