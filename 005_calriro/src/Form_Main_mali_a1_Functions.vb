' Builds sanad detail records and probes the CalriRoCentral database on the server named by
' CentralServer. The menu handler fills one MyDetailSanad with fixed key values and passes it to
' DeleseSanadFensaro. IsConnectionAvailable opens and closes a throwaway connection to report
' whether that server can be reached. These members read form-level state such as CentralServer
' rather than taking it as parameters.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.Office
Imports Excel = Microsoft.Office.Interop.Excel
Imports iTalk
Partial Public Class Form_Main_mali_a1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The key fields are right-padded with spaces to ten characters (for example "03" plus eight
    ''' spaces), so the padding is part of the values passed to DeleseSanadFensaro.
    ''' </summary>
    Private Sub ارسالبهسامانهکشورToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ارسالبهسامانهکشورToolStripMenuItem.Click
        TestSabt = False
        ' Every key is hard-coded, so this handler targets the same single record whatever the
        ' form currently shows.
        Dim myreccc As New MyDetailSanad
        myreccc.code_s = ""
        myreccc.salmali = "1398"
        myreccc.code_da = "0001      "
        myreccc.code_dy = "024029465 "
        myreccc.code_a = "03        "
        myreccc.code_sh = "13        "
        myreccc.code_b = "02        "

        DeleseSanadFensaro(myreccc)
    End Sub

    Public Function IsConnectionAvailable() As Boolean
        Dim con As New SqlConnection
        con.ConnectionString = "server=" & CentralServer & " ; database=CalriRoCentral ;user id =<db_user> ; password=<db_password> "
        ' Any failure to open, such as an unreachable server or a rejected login, is swallowed
        ' here. The connection state checked next decides the result instead.
        Try
            con.Open()
        Catch ex As Exception
        End Try
        ' A connection that failed to open stays Closed, so the method returns False. Otherwise it
        ' closes the connection at once, so the probe leaves nothing open, and returns True.
        If con.State = ConnectionState.Closed Then
            Return False
        Else
            con.Close()
            Return True
        End If
    End Function

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        Try

        Catch ex As Exception

        End Try
    End Sub

    Public Sub ErsalFensaro()
        Dim tbl2 As DataTable

        Try
            Return

            Dim con As New SqlConnection
            con.ConnectionString = "server=" & CentralServer & " ; database=CalriRoCentral ;user id =<db_user> ; password=<db_password> ;connection timeout=120"

            Using bulkCopy As SqlBulkCopy = New SqlBulkCopy(con)
                bulkCopy.DestinationTableName = "dbo.Sanad"

                Try
                    bulkCopy.WriteToServer(tbl2)
                    objDbfunctions.FunQry(" update sanad1 set ErsalFensaro=1  where  sanad1.ErsalFensaro =0 and  sanad1.Code_SSazman<> 0     and sanad1.salmali in (select top(1) code  from sal_mali where  shoro>='" & set_data.salmali & "/01/01' and payan<='" & set_data.salmali & "/12/30'   and  code_a=sanad1.code_a  and code_sh=sanad1.code_sh and code_b=sanad1.code_b and code_da=sanad1.code_da and code_dy=sanad1.code_dy)   ", ClsFunction.DataType.DataTable)

                Catch ex As Exception

                Finally

                End Try
            End Using

        Catch ex As Exception

        End Try
    End Sub
End Class
