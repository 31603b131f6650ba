Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Prepares a report before it is shown: its tables log on to the warehouse database on the
''' server of the sign-in connection (Form_voroda.con). The four texts the callers pass (document
''' date and signatory labels) are not used by this version.
''' </summary>
Public Class rep_set
    Public Shared Sub seting(ByVal crReportDocument As ReportDocument, ByVal s1 As String, ByVal s2 As String, ByVal s3 As String, ByVal s4 As String)
        Dim b As New SqlClient.SqlConnectionStringBuilder(Form_voroda.con.ConnectionString)
        Dim connection As New CrystalDecisions.Shared.ConnectionInfo()
        connection.ServerName = b.DataSource
        connection.DatabaseName = b.InitialCatalog
        connection.UserID = b.UserID
        connection.Password = b.Password
        For Each table As Table In crReportDocument.Database.Tables
            Try
                Dim info As CrystalDecisions.Shared.TableLogOnInfo = table.LogOnInfo
                info.ConnectionInfo = connection
                table.ApplyLogOnInfo(info)
            Catch ex As Exception
            End Try
        Next
    End Sub
End Class
