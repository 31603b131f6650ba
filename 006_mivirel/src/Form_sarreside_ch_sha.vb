Public Class Form_sarreside_ch_sha
    Public dtab1, dtab2 As DataTable
    Public dat1, dat2, dat3 As String
    Public d As Integer

    ''' <summary>
    ''' Fills the grid with the checks dated exactly today plus the configured number of days, then
    ''' shows their total amount and how many there are.
    ''' </summary>
    Sub setdrid()
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try

        Try

            dtab1 = DirectCast(objDbfunctions.FunQry("SELECT sarrasid_chek_sh FROM   sabt_asnad  ", ClsFunction.DataType.DataTable), DataTable)
            ' Val turns a blank or non-numeric setting into 0. An empty settings table throws
            ' here, and the catch below shows the message instead.
            d = Val(dtab1.Rows(0).Item(0).ToString)
            ' A setting of 5 gives the date five days from now, and 0 gives today.
            Dim due As Date = DateAdd(DateInterval.Day, d, Now)

            ' Year, month and day all come from the same date value.
            dat3 = Form_main.MiladiToShamsi(due.Year, due.Month, due.Day)

            ' A setting of zero or less skips the query, which leaves the grid empty and the
            ' totals unchanged.
            If Val(dtab1.Rows(0).Item(0).ToString) > 0 Then

                ' Reads only status 1 rows of the current fiscal year that fall on exactly that
                ' date.
                dtab2 = DirectCast(objDbfunctions.FunQry("SELECT sh_chek, date_chek,mablag  FROM   chek_kol_sh  where date_chek ='" & dat3 & "'   and (vazeyat=1 ) and salmali='" & codesalmali & "' order by date_chek  ", ClsFunction.DataType.DataTable), DataTable)

                Dim j_ As Double = 0
                If dtab2.Rows.Count > 0 Then
                    For i_ As Double = 0 To dtab2.Rows.Count - 1
                        ' Each row gets a 1-based row number, then the date, the check number and
                        ' the amount, in that order.
                        Me.DataGridView1.Rows.Add(i_ + 1, Trim(dtab2.Rows(i_).Item(1).ToString), Trim(dtab2.Rows(i_).Item(0).ToString), Val(dtab2.Rows(i_).Item(2).ToString))
                        j_ = j_ + Val(dtab2.Rows(i_).Item(2).ToString)

                    Next
                End If
                sum_bas1.Text = j_
                sum_bad1.Text = DataGridView1.Rows.Count
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' setdrid must run before the title is built, because the title reads d.
    ''' </summary>
    Private Sub Form_sarreside_ch_m_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        setdrid()
        Me.Text = "چکهای شرکت باسررسید" & d & "روز مانده"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Form_chek_sherkat_a.ShowDialog()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Close()
    End Sub

    Private Sub sum_bas1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sum_bas1.TextChanged
        ' Commas are removed before regrouping, so when setting Text fires this handler again it
        ' produces the same string and stops. For example, 1234567 becomes 1,234,567, and a zero
        ' total shows as empty text.
        sum_bas1.Text = Format(Val(Replace(sum_bas1.Text, ",", "")), "###,###,###,###,###,###")
        ' Puts the caret back at the end after the text is rewritten.
        sum_bas1.SelectionStart = Len(sum_bas1.Text)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        ' This is the same guard as in setdrid, so a report is built only when a positive day
        ' count was loaded.
        If dtab1 IsNot Nothing AndAlso dtab1.Rows.Count > 0 AndAlso Val(dtab1.Rows(0).Item(0).ToString) > 0 Then
            Dim sarrsid As New gozareshe_sarreside_cheke_sherkat
            rep_set.seting(sarrsid, "", "", "", "")
            ' The report filter mirrors the grid query and uses dat3 from the last setdrid call.
            sarrsid.RecordSelectionFormula = "{chek_kol_sh.date_chek} ='" & dat3 & "'   and ({chek_kol_sh.vazeyat}=1 ) and {chek_kol_sh.salmali}=" & codesalmali & ""
            Form_gozaresh.CrystalReportViewer1.ReportSource = sarrsid
            Form_gozaresh.ShowDialog()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub
End Class
