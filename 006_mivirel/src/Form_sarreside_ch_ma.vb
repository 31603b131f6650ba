''' <summary>
''' Shows the chek_kol_m rows dated a set number of days ahead, with their total amount and count,
''' and prints the same selection as a report. On Shown, setdrid reads the day offset from
''' sabt_asnad, turns today plus that offset into a Shamsi date in dat3, and fills the grid from it.
''' Printing reuses dtab1 and dat3, so it depends on setdrid having run first.
''' </summary>
Public Class Form_sarreside_ch_ma
    Public dtab1 As DataTable
    Public dtab2 As DataTable

    Public dat1 As String
    Public dat2 As String
    Public dat3 As String
    Public d As Integer
    Sub setdrid()
        Try
            ' Clearing first keeps rows from an earlier call from piling up; any failure here is
            ' ignored.
            Me.DataGridView1.Rows.Clear()

        Catch ex As Exception


        End Try

        Try
            dtab1 = objDbfunctions.FunQry("SELECT sarrasid_chek_m FROM   sabt_asnad  ", ClsFunction.DataType.DataTable)
            ' Only the first cell of sabt_asnad is read, and Val turns non-numeric text into 0; an
            ' empty table throws and the error is shown by the catch.
            d = Val(dtab1.Rows(0)(0).ToString)


            ' Year, month and day all come from the same date value, whatever the culture.
            Dim due As Date = DateAdd(DateInterval.Day, d, Now)
            ' For example, with d = 3, dat3 is the Shamsi date three days from now, and it must
            ' match date_chek text exactly.
            dat3 = Form_main.MiladiToShamsi(due.Year, due.Month, due.Day)


            ' A zero or negative offset skips the query, leaving the grid and totals empty.
            If Val(dtab1.Rows(0)(0).ToString) > 0 Then

                dtab2 = objDbfunctions.FunQry("SELECT sh_chek, date_chek,mablag  FROM   chek_kol_m  where date_chek ='" & Replace(dat3, "'", "''") & "'   and (vazeyat=1 or vazeyat=2) and salmali='" & Replace(codesalmali, "'", "''") & "' order by date_chek  ", ClsFunction.DataType.DataTable)
                Dim i As Double
                Dim mj1 As Double = 0
                If dtab2.Rows.Count > 0 Then
                    For i = 0 To dtab2.Rows.Count - 1

                        ' The grid columns are row number, date, cheque number and amount, in a
                        ' different order from the SELECT.
                        Me.DataGridView1.Rows.Add(i + 1, Trim(dtab2.Rows(i)(1).ToString), Trim(dtab2.Rows(i)(0).ToString), Val(dtab2.Rows(i)(2).ToString))
                        mj1 = mj1 + Val(dtab2.Rows(i)(2).ToString)
                    Next

                End If
                Me.sum_bas1.Text = mj1
                Me.sum_bad1.Text = Me.DataGridView1.Rows.Count
            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub Form_sarreside_ch_m_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        setdrid()
        Me.Text = "چکهای مشتریان باسررسید" & d & "روز مانده"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Form_chek_moshtary_a.ShowDialog()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, Button10.Click
        Me.Close()
    End Sub

    Private Sub sum_bas1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sum_bas1.TextChanged
        ' Commas are stripped and then put back as thousands separators, so a zero total shows as
        ' an empty box.
        sum_bas1.Text = Format(Val(Replace(sum_bas1.Text, ",", "")), "###,###,###,###,###,###")
        sum_bas1.SelectionStart = Len(sum_bas1.Text)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        If dtab1 IsNot Nothing AndAlso dtab1.Rows.Count > 0 AndAlso Val(dtab1.Rows(0)(0).ToString) > 0 Then


            Dim rpt As New gozareshe_sarresideh_chek_moshtarian
            seting(rpt, "", "", "", "")
            ' This formula repeats the grid's SQL filter so the printed report lists the same
            ' rows.
            rpt.RecordSelectionFormula = " {chek_kol_m.date_chek} ='" & dat3 & "'   and ({chek_kol_m.vazeyat}=1 or {chek_kol_m.vazeyat}=2) and {chek_kol_m.salmali}=" & codesalmali & ""
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()

        End If
    End Sub


End Class
