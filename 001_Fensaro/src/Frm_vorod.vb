' On each Timer2 tick, checks the shercat table for a row with Exite set to '1' and, if one exists
' and t1 does not read 110, shuts the application down.
Imports System.Data.SqlClient
Imports SelbeTo
Imports Excel = Microsoft.Office.Interop.Excel
Imports DevComponents.DotNetBar2
Imports calriro.clsAcc_document_koyasdh_Detail
Imports Miritor.clspayrol

Partial Public Class Frm_vorod
    Inherits System.Windows.Forms.Form

    Friend WithEvents t1 As fensaro.TextboxX_fensaroAll

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        Dim dtsher As New DataTable

        dtsher = objDbfunctions.FunQry_Sys(" SELECT Exite FROM shercat where  Exite='1'  ", ClsFunction.DataType.DataTable)


        ' Val reads the leading number of t1, so empty or non-numeric text counts as 0 and still
        ' allows shutdown.
        If dtsher.Rows.Count > 0 And Val(t1.Text) <> 110 Then


            ' Each close step has its own empty Catch, so a failure in one still lets the later
            ' ones run.
            Try
                Application.Exit()
            Catch ex As Exception

            End Try

            Try
                Me.Close()
            Catch ex As Exception

            End Try

            Try
                My.Forms.Form2.Close()
            Catch ex As Exception

            End Try

        End If


    End Sub


End Class
