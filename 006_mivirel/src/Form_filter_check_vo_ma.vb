' Filter dialog for the rows of chek_vosoly_moshtary. It reads pairs of from/to text boxes and
' builds a SELECT limited to the current salmali, adding a range or LIKE clause only for the boxes
' that were filled in. The results go into DataGridView3 on Form_chek_moshtary_a, along with a row
' count and an amount total, and then the dialog closes. The Shown handler clears the inputs each
' time the dialog is shown. The KeyDown handlers move focus forward on Enter or Down and back on
' Up, and ShamsiToMiladi checks that the date boxes hold valid Persian-calendar dates.
Partial Public Class Form_filter_check_vo_ma
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner

    ''' <summary>
    ''' Expects exactly "yyyy/mm/dd" and reads the year from index 0 to 3, the month from 5 to 6 and
    ''' the day from 8 to 9. For example, "1399/05/12" gives year 1399, month 5 and day 12, which
    ''' PersianCalendar turns into a Gregorian date printed in the current culture's short format.
    ''' Every failure returns 0, which becomes the string "0" because the function returns String.
    ''' f_show only tests the result with IsDate and never uses the converted value.
    ''' </summary>
    Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        ' The numeric check runs on the text with the slashes removed, so an empty box or one with
        ' letters is rejected before the length and substring steps.
        If Not (IsNumeric(ShamsiDate.Replace("/", ""))) Then Return 0
        Dim dtMiladi As DateTime
        Dim pc As System.Globalization.PersianCalendar
        Try
            If Not (ShamsiDate.Length = 10) Then Return 0
            pc = New System.Globalization.PersianCalendar
            dtMiladi = pc.ToDateTime(CInt(ShamsiDate.Substring(0, 4)), CInt(ShamsiDate.Substring(5, 2)), CInt(ShamsiDate.Substring(8, 2)), 0, 0, 0, 0, System.Globalization.PersianCalendar.PersianEra)
            Return dtMiladi.ToShortDateString

        Catch ex As Exception
            ' An impossible month or day, such as month 13, makes ToDateTime throw, and that case
            ' ends up here.
            Return 0
        End Try

    End Function
    ''' <summary>
    ''' Each optional clause starts with " and" so it can be appended after the salmali condition in
    ''' any order. A range clause is built only when both of its boxes are non-empty, so a lone
    ''' lower or upper bound is ignored.
    ''' </summary>
    Private Sub f_show()
        Dim cod_voroodi As Integer = 0
        Dim var_code_sandog As String
        Dim var_code_bank As String
        Dim var_code_pay As String
        Dim var_sanad_nagde As String
        Dim var_sanad_darjaryan As String
        Dim var_sanad_vosol As String

        Dim var_mablagh As String
        Dim var_sh_chek As String
        Dim var_date_chek As String
        Dim var_name_moshtary As String
        Dim var_shmarejari As String
        Dim var_date_daryaft As String

        Dim var_dryaft As String
        Dim var_sanad_daryaft As String

        ' Commas are removed so "1,500,000" is read as 1500000. The amount filter applies when
        ' both bounds are filled in, so a 0 lower bound still limits the amounts.
        If Trim(TextBox5.Text) <> "" And Trim(TextBox33.Text) <> "" Then var_mablagh = " and (mablag between '" & Val(Replace(Trim(TextBox5.Text), ",", "")) & "' and '" & Val(Replace(Trim(TextBox33.Text), ",", "")) & "')" Else var_mablagh = ""

        ' Val reads the leading number of the text, so "12abc" gives 12 and text with no leading
        ' digits gives 0.
        If Trim(TextBox3.Text) <> "" And Trim(TextBox32.Text) <> "" Then var_sh_chek = " and (sh_chek between '" & Val(TextBox3.Text) & "' and '" & Val(TextBox32.Text) & "')" Else var_sh_chek = ""

        ' The dates are only validated through ShamsiToMiladi. The text typed by the user, such as
        ' "1399/01/01", is what goes into the BETWEEN, not the Gregorian date.
        If IsDate(ShamsiToMiladi(TextBox6.Text)) And IsDate(ShamsiToMiladi(TextBox31.Text)) Then var_date_chek = " and (date_chek between '" & Trim(TextBox6.Text) & "' and '" & Trim(TextBox31.Text) & "')" Else var_date_chek = ""

        ' The text is not put into the query here. The @sh_jari placeholder gets its value below,
        ' wrapped in % so that a partial entry matches anywhere in the column.
        If Trim(TextBox24.Text) <> "" Then var_shmarejari = " and (sh_jari like @sh_jari)" Else var_shmarejari = ""

        If Trim(TextBox1.Text) <> "" Then var_name_moshtary = " and (name_bang like @name_bang)" Else var_name_moshtary = ""

        ' Uses the same rule as the check-date range: both bounds must convert, or date_daryaft is
        ' left unfiltered.
        If IsDate(ShamsiToMiladi(TextBox8.Text)) And IsDate(ShamsiToMiladi(TextBox29.Text)) Then var_date_daryaft = " and (date_daryaft between '" & Trim(TextBox8.Text) & "' and '" & Trim(TextBox29.Text) & "')" Else var_date_daryaft = ""

        If Trim(TextBox20.Text) <> "" And Trim(TextBox17.Text) <> "" Then var_dryaft = " and (dryaft between '" & Val(TextBox20.Text) & "' and '" & Val(TextBox17.Text) & "')" Else var_dryaft = ""

        If Trim(TextBox30.Text) <> "" And Trim(TextBox14.Text) <> "" Then var_sanad_daryaft = " and (sanad_daryaft between '" & Val(TextBox30.Text) & "' and '" & Val(TextBox14.Text) & "')" Else var_sanad_daryaft = ""

        If Trim(TextBox9.Text) <> "" And Trim(TextBox25.Text) <> "" Then var_code_pay = " and (code_pay between '" & Val(TextBox9.Text) & "' and '" & Val(TextBox25.Text) & "')" Else var_code_pay = ""

        If Trim(TextBox15.Text) <> "" And Trim(TextBox21.Text) <> "" Then var_code_sandog = "  and (code_sandog between '" & Val(TextBox15.Text) & "' and '" & Val(TextBox21.Text) & "')" Else var_code_sandog = ""

        If Trim(TextBox63.Text) <> "" And Trim(TextBox77.Text) <> "" Then var_code_bank = "  and (code_bank between '" & Val(TextBox63.Text) & "' and '" & Val(TextBox77.Text) & "')" Else var_code_bank = ""

        If Trim(TextBox28.Text) <> "" And Trim(TextBox12.Text) <> "" Then var_sanad_nagde = " and (sanad_nagde between '" & Val(TextBox28.Text) & "' and '" & Val(TextBox12.Text) & "')" Else var_sanad_nagde = ""

        If Trim(TextBox26.Text) <> "" And Trim(TextBox11.Text) <> "" Then var_sanad_darjaryan = " and (sanad_darjaryan between '" & Val(TextBox26.Text) & "' and '" & Val(TextBox11.Text) & "')" Else var_sanad_darjaryan = ""

        If Trim(TextBox36.Text) <> "" And Trim(TextBox7.Text) <> "" Then var_sanad_vosol = " and (sanad_vosol between '" & Val(TextBox36.Text) & "' and '" & Val(TextBox7.Text) & "')" Else var_sanad_vosol = ""


        Dim adp As New SqlClient.SqlDataAdapter()
        Dim dts As New DataSet
        adp.SelectCommand = New System.Data.SqlClient.SqlCommand
        adp.SelectCommand.Connection = Form_voroda.con
        ' salmali always limits the rows. The optional clauses follow, and the rows are sorted by
        ' date_chek.
        adp.SelectCommand.CommandText = "SELECT *  FROm chek_vosoly_moshtary where salmali=@salmali" & var_mablagh & var_sh_chek & var_date_chek & var_shmarejari & _
                                        var_name_moshtary & var_date_daryaft & var_dryaft & var_sanad_daryaft & var_code_pay & _
                                        var_code_sandog & var_code_bank & var_sanad_nagde & var_sanad_darjaryan & var_sanad_vosol & " order by date_chek"
        ' If returns codesalmali unless it is Nothing, in which case it sends an empty string.
        adp.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        ' Each LIKE parameter is added only when its placeholder was put into the command text
        ' above, so the two stay in step.
        If var_shmarejari <> "" Then adp.SelectCommand.Parameters.AddWithValue("@sh_jari", "%" & Trim(TextBox24.Text) & "%")
        If var_name_moshtary <> "" Then adp.SelectCommand.Parameters.AddWithValue("@name_bang", "%" & Trim(TextBox1.Text) & "%")

        adp.SelectCommand.CommandType = CommandType.Text
        adp.Fill(dts, "factor_kh3")
        Dim radif As Integer
        ' Clears the target grid first so rows from an earlier filter do not mix with the new
        ' results.
        Form_chek_moshtary_a.DataGridView3.Rows.Clear()
        radif = 0
        ' Any error while adding rows is swallowed. Rows added before the error stay in the grid.
        Try
            If dts.Tables("factor_kh3").Rows.Count > 0 Then

                For radif = 0 To dts.Tables("factor_kh3").Rows.Count - 1
                    ' Columns are read by position from SELECT *, so this depends on the table's
                    ' column order. Cell 0 is the 1-based row number. Cell 1 is Val of column 2,
                    ' so it can be summed below. Cell 7 is the literal "false". Columns 18 and 19
                    ' are placed before columns 12 to 17.
                    Form_chek_moshtary_a.DataGridView3.Rows.Add(radif + 1, Val(dts.Tables("factor_kh3").Rows(radif).Item(2).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(3).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(4).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(5).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(6).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(7).ToString), "false", Trim(dts.Tables("factor_kh3").Rows(radif).Item(8).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(9).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(10).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(11).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(18).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(19).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(12).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(13).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(14).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(15).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(16).ToString), Trim(dts.Tables("factor_kh3").Rows(radif).Item(17).ToString))
                Next

            End If
        Catch ex As Exception

        End Try

        dts = Nothing

        Try
            ' TextBox3 receives the number of grid rows. The loop below adds up cell 1 of every
            ' row; for example, rows of 1500000 and 2500000 give 4000000 in TextBox6.
            Form_chek_moshtary_a.TextBox3.Text = Form_chek_moshtary_a.DataGridView3.Rows.Count
            Dim vaz_mejhool As Double = 0
            For index = 0 To Form_chek_moshtary_a.DataGridView3.Rows.Count - 1
                ' If a cell's Value is Nothing, ToString throws. The outer Catch then skips the
                ' total, but the count set above stays.
                vaz_mejhool = vaz_mejhool + Val(Form_chek_moshtary_a.DataGridView3.Rows(index).Cells(1).Value.ToString)

            Next
            Form_chek_moshtary_a.TextBox6.Text = vaz_mejhool
            Try
                ' CurrentRow is Nothing when the grid is empty, and the inner Try absorbs that
                ' case.
                Form_chek_moshtary_a.DataGridView3.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
        ' Closes only after the results have been written to the other form. An error from Fill is
        ' not caught, so it propagates before this line and the dialog stays open.
        Me.Close()
    End Sub

    ''' <summary>
    ''' The toolbar button ToolStripButton3 starts the filter.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click

        f_show()
    End Sub

    ''' <summary>
    ''' Focus is set before and after the clearing, so the dialog always opens on the lower amount
    ''' bound. All earlier entries are wiped each time the dialog is shown.
    ''' </summary>
    Private Sub Form_filter_check_b_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.ActiveControl = TextBox5

        TextBox5.Clear()
        TextBox33.Clear()
        TextBox3.Clear()
        TextBox32.Clear()
        TextBox6.Clear()
        TextBox31.Clear()
        TextBox24.Clear()
        TextBox1.Clear()
        TextBox8.Clear()
        TextBox29.Clear()
        TextBox20.Clear()
        TextBox17.Clear()
        TextBox30.Clear()
        TextBox14.Clear()
        TextBox29.Clear()
        TextBox25.Clear()
        TextBox10.Clear()
        TextBox27.Clear()
        TextBox15.Clear()
        TextBox21.Clear()
        TextBox16.Clear()
        TextBox23.Clear()
        TextBox12.Clear()
        TextBox28.Clear()
        TextBox11.Clear()
        TextBox26.Clear()
        TextBox7.Clear()
        TextBox36.Clear()
        TextBox9.Clear()
        TextBox77.Clear()
        TextBox67.Clear()
        TextBox63.Clear()
        TextBox65.Clear()
        Me.ActiveControl = TextBox5

    End Sub

    ''' <summary>
    ''' Starts the keyboard chain TextBox5 → TextBox33 → TextBox3 → TextBox32 → TextBox6 → TextBox31
    ''' → TextBox24 → TextBox1. SelectAll lets the next value typed replace the old one. Up is not
    ''' handled here because TextBox5 is first in the chain.
    ''' </summary>
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then
            Me.ActiveControl = TextBox33
            TextBox33.SelectAll()

        End If
    End Sub

    ''' <summary>
    ''' Down or Enter leaves the amount pair for the check-number pair, and Up returns to the lower
    ''' amount.
    ''' </summary>
    Private Sub TextBox33_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox33.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then

            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()

        End If

        If e.KeyCode = Windows.Forms.Keys.Up Then

            Me.ActiveControl = TextBox5
            TextBox5.SelectAll()

        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then

            Me.ActiveControl = TextBox32
            TextBox32.SelectAll()

        End If

        If e.KeyCode = Windows.Forms.Keys.Up Then

            Me.ActiveControl = TextBox33
            TextBox33.SelectAll()

        End If
    End Sub

    ''' <summary>
    ''' Moves from the upper check number to the first date box, which must hold a full "yyyy/mm/dd"
    ''' value for the date filter to apply.
    ''' </summary>
    Private Sub TextBox32_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox32.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then

            Me.ActiveControl = TextBox6
            TextBox6.SelectAll()

        End If

        If e.KeyCode = Windows.Forms.Keys.Up Then

            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()

        End If
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then

            Me.ActiveControl = TextBox31
            TextBox31.SelectAll()

        End If

        If e.KeyCode = Windows.Forms.Keys.Up Then

            Me.ActiveControl = TextBox32
            TextBox32.SelectAll()

        End If
    End Sub

    ''' <summary>
    ''' Moves from the last check-date box to the LIKE-matched sh_jari box.
    ''' </summary>
    Private Sub TextBox31_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox31.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then

            Me.ActiveControl = TextBox24
            TextBox24.SelectAll()

        End If

        If e.KeyCode = Windows.Forms.Keys.Up Then

            Me.ActiveControl = TextBox6
            TextBox6.SelectAll()

        End If
    End Sub

    ''' <summary>
    ''' Enter or Down goes on to TextBox1, the name_bang text. Both boxes are matched by substring
    ''' rather than by range.
    ''' </summary>
    Private Sub TextBox24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox24.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then

            Me.ActiveControl = TextBox1
            TextBox1.SelectAll()

        End If

        If e.KeyCode = Windows.Forms.Keys.Up Then

            Me.ActiveControl = TextBox31
            TextBox31.SelectAll()

        End If
    End Sub
End Class
