''' <summary>
''' Shows the earliest and latest date_s in sanad1 that match the current id_salmali and account
''' code fields, then lets a toolbar button open one of three reports chosen by Noe. Noe must be set
''' before the button is clicked.
''' </summary>
Public Class Form_SoratKh
    ''' <summary>
    ''' Report selector: 1, 2 and 3 pick a report, and any other value makes the button do nothing.
    ''' </summary>
    Public Noe As Integer

    Private Sub Form_SoratKh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' Quotes in each code value are doubled so it stays inside its SQL literal. If this
            ' query throws, the second is skipped.
            TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where  " & _
                                                  " salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "' " & _
                                                  " and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.Int16)
            ' The filter matches the query above but takes the max, so TextBox3 and TextBox4
            ' bracket the matching dates.
            TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where  " & _
                                                  " salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "' " & _
                                                  " and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.Int16)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        If Noe = 1 Then
            ' Each click creates a fresh report object and assigns it to the viewer before
            ' ShowDialog blocks until the report form closes.
            Dim obh As New rep_soratmali
            Form_gozaresh.CrystalReportViewer1.ReportSource = obh
            Form_gozaresh.ShowDialog()
        End If
        If Noe = 2 Then
            Dim obh As New rep_soratdp
            Form_gozaresh.CrystalReportViewer1.ReportSource = obh
            Form_gozaresh.ShowDialog()
        End If
        If Noe = 3 Then
            Dim obh As New rep_soratnagd_
            Form_gozaresh.CrystalReportViewer1.ReportSource = obh
            Form_gozaresh.ShowDialog()
        End If
    End Sub
End Class
