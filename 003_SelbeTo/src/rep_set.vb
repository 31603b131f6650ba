Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Prepares a report before it is shown or printed: the report font on its fields and the report's
''' tables pointed at SelbeTo's database on the server of setting.ini.
''' </summary>
Public Module rep_set
    Public SizeFont As Integer = 7
    Public NameFont As String = "Tahoma"

    Public Sub seting(ByVal crReportDocument As ReportDocument)
        Dim style As New Font(NameFont, SizeFont)
        For Each obj As ReportObject In crReportDocument.ReportDefinition.ReportObjects
            If TypeOf obj Is FieldObject Then DirectCast(obj, FieldObject).ApplyFont(style)
        Next
        Dim info As New CrystalDecisions.Shared.TableLogOnInfo()
        With info.ConnectionInfo
            .ServerName = ServerName
            .DatabaseName = con.Database
            .UserID = user_name
            .Password = user_pas
        End With
        For Each table As Table In crReportDocument.Database.Tables
            table.ApplyLogOnInfo(info)
            table.Location = info.ConnectionInfo.DatabaseName & ".dbo." & table.Location.Substring(table.Location.LastIndexOf(".") + 1)
        Next
    End Sub
End Module
