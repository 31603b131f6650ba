' Collects the filters for a summary report and prints it through Crystal Reports. Arrow and Enter
' keys move focus through the fields in a fixed order. The two radio buttons choose between a code
' range (tT13/tT14) and a date range (tT15/tT16), and the range that is not chosen is disabled and
' cleared. TextChanged handlers reformat dates and amounts as the user types and copy each "from"
' value into its "to" box. print3_2 and print3_4 build the report the same way from the shared
' table and the current field values, and differ only in the report class they create.
Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX7.Click
        Frm_EntakhabHesab.ShowDialog()
    End Sub


    Private Sub t13_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tT13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            tT14.Focus()
        End If
    End Sub

    Private Sub t14_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tT14.KeyDown
        If e.KeyCode = Keys.Up Then
            tT13.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            tT17.Focus()
        End If
    End Sub

    Private Sub t15_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tT15.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            tT16.Focus()
        End If
    End Sub

    Private Sub t16_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tT16.KeyDown
        If e.KeyCode = Keys.Up Then
            tT15.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            tT17.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Up returns to whichever "to" box of the active range is enabled, so focus never lands on a
    ''' disabled box.
    ''' </summary>
    Private Sub t17_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tT17.KeyDown
        If e.KeyCode = Keys.Up Then
            If tT14.Enabled Then
                tT14.Focus()
            Else
                tT16.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            tT18.Focus()
        End If
    End Sub

    Private Sub t18_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tT18.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            cT1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The combo boxes run right to left: Right goes back and Left goes forward. e.Handled stops
    ''' the arrow key from also changing the combo's selected item.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cT1.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            tT18.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            cT2.Focus()
        End If
    End Sub

    Private Sub c2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cT2.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            cT1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            cT3.Focus()
        End If
    End Sub

    Private Sub c3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cT3.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            cT2.Focus()
        End If
        ' A toolstrip button is not a control and cannot take focus by itself, so the navigator is
        ' made the active control first and the button is then selected inside it.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton9.Select()
        End If
    End Sub

    ''' <summary>
    ''' Keeps exactly one range filter usable. The cleared boxes stop an old value from the disabled
    ''' range from reaching the report parameters.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonT1.CheckedChanged
        Try

            If RadioButtonT1.Checked = True Then

                tT13.Enabled = True
                tT14.Enabled = True
                tT15.Enabled = False
                tT16.Enabled = False

                tT15.Text = ""
                tT16.Text = ""

                Me.ActiveControl = tT13
                tT13.SelectAll()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonT2.CheckedChanged
        Try

            If RadioButtonT2.Checked = True Then
                tT16.Enabled = True
                tT15.Enabled = True
                tT13.Enabled = False
                tT14.Enabled = False

                tT13.Text = ""
                tT14.Text = ""
                Me.ActiveControl = tT15
                tT15.SelectAll()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub reset()
        Try

            tT13.Clear()
            tT14.Clear()
            tT15.Clear()
            tT16.Clear()

            tT17.Clear()
            tT18.Clear()

            ' SelectedIndex 3 needs at least four items in cT2. If an assignment here throws, the
            ' Catch skips the rest of this block, including the radio-button reset.
            cT1.SelectedIndex = 0
            cT2.SelectedIndex = 3
            cT3.SelectedIndex = 2

            ' T2 is checked before T1 so that T1 changes from unchecked to checked. Its handler
            ' then always runs, even if T1 was already checked, and re-enables the code range and
            ' focuses tT13.
            RadioButtonT2.Checked = True
            RadioButtonT1.Checked = True

        Catch ex As Exception

        End Try

        Try

            ComboBox1.SelectedIndex = 0
            TextboxX_chekadAll1.Clear()
            TextboxX_chekadAll2.Clear()
            TextboxX_chekadAll4.Clear()
            TextboxX_chekadAll3.Clear()


            ' Fills the default date range for the whole fiscal year, for example 1402/01/01 to
            ' 1402/12/29 when id_salmali is 1402.
            tb1.Text = set_data.id_salmali & "/01/01"
            tb2.Text = set_data.id_salmali & "/12/29"

            tb3.Clear()
            tb4.Clear()


        Catch ex As Exception

        End Try

        ' These two lines are outside any Try, so an error here reaches the caller.
        c3.SelectedIndex = 0
        c4.SelectedIndex = 0


    End Sub

    ''' <summary>
    ''' Setting Text inside TextChanged raises the event again. The second pass produces the same
    ''' string, so the recursion stops there. For example, typing 14020105 becomes "1402/01/05", and
    ''' the caret is moved back to the end. The result is also copied into tT16, which then
    ''' reformats itself.
    ''' </summary>
    Private Sub t15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tT15.TextChanged
        tT15.Text = Format(Val(Replace(tT15.Text, "/", "")), "####/##/##")
        tT15.SelectionStart = Len(tT15.Text)
        tT16.Text = tT15.Text
    End Sub

    Private Sub t16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tT16.TextChanged
        tT16.Text = Format(Val(Replace(tT16.Text, "/", "")), "####/##/##")
        tT16.SelectionStart = Len(tT16.Text)
    End Sub

    ''' <summary>
    ''' Shared by four numeric boxes. A rejected key is replaced with Chr(0), so it never reaches
    ''' the text.
    ''' </summary>
    Private Sub t13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tT13.KeyPress, tT14.KeyPress, tT17.KeyPress, tT18.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = "€ Then" And Not e.KeyChar = ChrW(8) Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' The early exit avoids calling CDec on an empty string, which would throw. It also empties
    ''' tT18, so clearing "from" clears "to" as well.
    ''' </summary>
    Private Sub t17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tT17.TextChanged
        If Replace(tT17.Text, ",", "") = "" Then
            tT18.Text = ""
            Exit Sub
        End If
        ' For example, 1234567 becomes "1,234,567". The commas are stripped first so that the
        ' number can be parsed again on each keystroke.
        tT17.Text = Format(CDec(Replace(tT17.Text, ",", "")), "###,###,###,###,###,###,###,###")
        tT17.SelectionStart = Len(tT17.Text)
        tT18.Text = tT17.Text
    End Sub

    ''' <summary>
    ''' Formats independently of tT17, so "to" can be edited after being copied from "from".
    ''' </summary>
    Private Sub t18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tT18.TextChanged
        If Replace(tT18.Text, ",", "") = "" Then
            Exit Sub
        End If
        tT18.Text = Format(CDec(Replace(tT18.Text, ",", "")), "###,###,###,###,###,###,###,###")
        tT18.SelectionStart = Len(tT18.Text)
    End Sub

    ''' <summary>
    ''' chap_samat is True only while the modal splash dialog and seting run. The data source is
    ''' bound only after the splash dialog has closed.
    ''' </summary>
    Private Sub print3_2()
        Dim RPT As New taraz_2_jam
        chap_samat = True
        SplashScreen.noe = 5
        SplashScreen.ShowDialog()
        RPT.SetDataSource(table)
        seting(RPT)

        chap_samat = False

        Dim a1 As Integer
        RPT.SetParameterValue("AmzakonandeTaraz", a1)

        RPT.SetParameterValue("shercat", Trim(name_shercat))
        RPT.SetParameterValue("tarikh", Trim(date_roze))

        ' The amounts are passed as the formatted text with commas. The codes below are passed as
        ' numbers through Val.
        RPT.SetParameterValue("mablag_az", Trim(tT17.Text))
        RPT.SetParameterValue("mablag_ta", Trim(tT18.Text))

        RPT.SetParameterValue("noe_sanad", Trim(cT2.Text))

        RPT.SetParameterValue("code_s_min", Val(tT13.Text))
        RPT.SetParameterValue("code_s_max", Val(tT14.Text))
        RPT.SetParameterValue("date_s_min", Trim(tT15.Text))
        RPT.SetParameterValue("date_s_max", Trim(tT16.Text))

        RPT.SetParameterValue("sal", id_salmali)

        Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
        ' ShowDialog blocks until the viewer closes, so the report is closed and disposed only
        ' after the user has finished with it.
        Form_gozaresh.ShowDialog()
        RPT.Close()
        RPT.Dispose()
    End Sub
    ''' <summary>
    ''' Identical to print3_2 except for the report class, so a parameter change must be made in
    ''' both methods.
    ''' </summary>
    Private Sub print3_4()
        Dim RPT As New taraz_4_jam
        chap_samat = True
        SplashScreen.noe = 5
        SplashScreen.ShowDialog()
        RPT.SetDataSource(table)
        seting(RPT)

        chap_samat = False

        Dim a1 As Integer
        RPT.SetParameterValue("AmzakonandeTaraz", a1)

        RPT.SetParameterValue("shercat", Trim(name_shercat))
        RPT.SetParameterValue("tarikh", Trim(date_roze))

        RPT.SetParameterValue("mablag_az", Trim(tT17.Text))
        RPT.SetParameterValue("mablag_ta", Trim(tT18.Text))

        RPT.SetParameterValue("noe_sanad", Trim(cT2.Text))

        RPT.SetParameterValue("code_s_min", Val(tT13.Text))
        RPT.SetParameterValue("code_s_max", Val(tT14.Text))
        RPT.SetParameterValue("date_s_min", Trim(tT15.Text))
        RPT.SetParameterValue("date_s_max", Trim(tT16.Text))

        RPT.SetParameterValue("sal", id_salmali)

        Form_gozaresh.CrystalReportViewer1.ReportSource = RPT
        Form_gozaresh.ShowDialog()
        RPT.Close()
        RPT.Dispose()
    End Sub


End Class
