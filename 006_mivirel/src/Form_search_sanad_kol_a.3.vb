' Runs a search-and-print form for documents in table sanad1 of fiscal year codesalmali. The user
' filters either by a code range (TextBox22 to TextBox21, through RadioButton4) or by a date range
' (TextBox23 to TextBox20, through RadioButton3). The monthly entry in ComboBox7 shows the
' ComboBox6 month picker, which builds the date range from the fiscal year's start in sal_mali.
' Handlers trigger one another, and setting a start box copies its text into the matching end box,
' so code that fills both boxes must set the start first. print2 spells the amount in sa in words
' with Adad and Three, stores the words in table mab and shows a Crystal report for document t.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Form_search_sanad_kol_a
    Inherits System.Windows.Forms.Form

    Dim con As SqlConnection
    Public s As String
    ''' <summary>
    ''' print2 spells this value: the digits before the last three go through Adad, and the last
    ''' three go through Three.
    ''' </summary>
    Dim sa As String
    ''' <summary>
    ''' The document code that print2 puts into the report's selection formula as code_s.
    ''' </summary>
    Dim t As String

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Enter or Down moves on to ComboBox1, and Up goes back to TextBox2.
    ''' </summary>
    Private Sub TextBox19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox19.KeyDown
        If e.KeyCode = Keys.Up Then
            ActiveControl = TextBox2
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ActiveControl = ComboBox1
        End If
    End Sub

    ''' <summary>
    ''' Switches to code-range mode. It clears and disables the date boxes, hides the month picker,
    ''' resets ComboBox7 to its first item and prefills the lowest and highest code_s of the fiscal
    ''' year.
    ''' </summary>
    Private Sub RadioButton4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton4.CheckedChanged
        If RadioButton4.Checked = True Then
            TextBox22.Enabled = True
            TextBox21.Enabled = True
            TextBox23.Enabled = False
            TextBox20.Enabled = False
            TextBox23.Text = ""
            TextBox20.Text = ""
            ComboBox4.Visible = False
            Label24.Visible = False
            ComboBox7.Text = ComboBox7.Items(0)
            Try
                ' TextBox22 must be set first, because its TextChanged handler copies the minimum
                ' into TextBox21. The next line then replaces that copy with the maximum. If a
                ' query fails, the exception is swallowed and the boxes keep their earlier text.
                TextBox22.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                TextBox21.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
            Catch ex As Exception
            End Try
            Try
                ActiveControl = TextBox22
                TextBox22.SelectAll()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Switches to date-range mode and clears the code boxes.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            TextBox23.Enabled = True
            TextBox20.Enabled = True
            TextBox22.Enabled = False
            TextBox21.Enabled = False
            TextBox21.Text = ""
            TextBox22.Text = ""
            ' While the month picker is visible, ComboBox6_TextChanged supplies the dates, so the
            ' year's min/max dates are fetched only outside monthly mode. TextBox23 is set before
            ' TextBox20 for the same copy-over reason as the code range.
            If ComboBox6.Visible = False Then
                Try
                    TextBox23.Text = objDbfunctions.FunQry("select min (date) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                    TextBox20.Text = objDbfunctions.FunQry("select max (date) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                Catch ex As Exception

                End Try
                ActiveControl = TextBox23
                TextBox23.SelectAll()
            End If
        End If
    End Sub

    Private Sub ComboBox7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox7.TextChanged
        ' Selecting the monthly entry sets ComboBox6 to "1", which runs ComboBox6_TextChanged.
        ' That handler checks RadioButton3, and RadioButton3's handler re-enables the date boxes.
        ' The two Enabled = False lines therefore have to come after, so the dates stay fixed to
        ' the chosen month.
        If Trim(ComboBox7.Text) = "سند ماهانه" Then
            RadioButton4.Enabled = False
            Label24.Visible = True
            ComboBox6.Visible = True
            ComboBox6.Text = "1"
            TextBox23.Enabled = False
            TextBox20.Enabled = False
        Else
            ' Outside monthly mode the date boxes are editable again only when date mode is
            ' already chosen. Clearing ComboBox6 matches no month, so the dates are left as they
            ' were.
            If RadioButton3.Checked = True Then
                TextBox23.Enabled = True
                TextBox20.Enabled = True
            End If
            RadioButton4.Enabled = True
            Label24.Visible = False
            ComboBox6.Visible = False
            ComboBox6.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Takes the first four characters of the fiscal year's shoro value as the year and joins month
    ''' bounds to it. Months 1–6 end on 31, months 7–11 on 30 and month 12 on 29. For example, if
    ''' shoro begins with year YYYY, month "7" gives YYYY/07/01 to YYYY/07/30. Text that matches no
    ''' month only runs the query.
    ''' </summary>
    Private Sub ComboBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.TextChanged
        Dim dat As DataTable = objDbfunctions.FunQry("SELECT shoro FROM sal_mali where code='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
        Dim sh As String = Trim(dat.Rows(0)(0).ToString)
        Dim mah As String = Trim(ComboBox6.Text)
        If mah = "1" Then
            ' Checking RadioButton3 first clears the code boxes and selects date mode. Then the
            ' start date is written, which is also copied into TextBox20, and the end date
            ' overwrites that copy.
            RadioButton3.Checked = True
            TextBox23.Text = RTrim(Mid(sh, 1, 4)) & "/01/01"
            TextBox20.Text = RTrim(Mid(sh, 1, 4)) & "/01/31"
        ElseIf mah = "2" Then
            RadioButton3.Checked = True
            TextBox23.Text = RTrim(Mid(sh, 1, 4)) & "/02/01"
            TextBox20.Text = RTrim(Mid(sh, 1, 4)) & "/02/31"
        ElseIf mah = "3" Then
            RadioButton3.Checked = True
            TextBox23.Text = RTrim(Mid(sh, 1, 4)) & "/03/01"
            TextBox20.Text = RTrim(Mid(sh, 1, 4)) & "/03/31"
        ElseIf mah = "4" Then
            RadioButton3.Checked = True
            TextBox23.Text = RTrim(Mid(sh, 1, 4)) & "/04/01"
            TextBox20.Text = RTrim(Mid(sh, 1, 4)) & "/04/31"
        ElseIf mah = "5" Then
            RadioButton3.Checked = True
            TextBox23.Text = RTrim(Mid(sh, 1, 4)) & "/05/01"
            TextBox20.Text = RTrim(Mid(sh, 1, 4)) & "/05/31"
        ElseIf mah = "6" Then
            RadioButton3.Checked = True
            TextBox23.Text = RTrim(Mid(sh, 1, 4)) & "/06/01"
            TextBox20.Text = RTrim(Mid(sh, 1, 4)) & "/06/31"
        ElseIf mah = "7" Then
            RadioButton3.Checked = True
            TextBox23.Text = RTrim(Mid(sh, 1, 4)) & "/07/01"
            TextBox20.Text = RTrim(Mid(sh, 1, 4)) & "/07/30"
        ElseIf mah = "8" Then
            RadioButton3.Checked = True
            TextBox23.Text = RTrim(Mid(sh, 1, 4)) & "/08/01"
            TextBox20.Text = RTrim(Mid(sh, 1, 4)) & "/08/30"
        ElseIf mah = "9" Then
            RadioButton3.Checked = True
            TextBox23.Text = RTrim(Mid(sh, 1, 4)) & "/09/01"
            TextBox20.Text = RTrim(Mid(sh, 1, 4)) & "/09/30"
        ElseIf mah = "10" Then
            RadioButton3.Checked = True
            TextBox23.Text = RTrim(Mid(sh, 1, 4)) & "/10/01"
            TextBox20.Text = RTrim(Mid(sh, 1, 4)) & "/10/30"
        ElseIf mah = "11" Then
            RadioButton3.Checked = True
            TextBox23.Text = RTrim(Mid(sh, 1, 4)) & "/11/01"
            TextBox20.Text = RTrim(Mid(sh, 1, 4)) & "/11/30"
        ElseIf mah = "12" Then
            RadioButton3.Checked = True
            TextBox23.Text = RTrim(Mid(sh, 1, 4)) & "/12/01"
            TextBox20.Text = RTrim(Mid(sh, 1, 4)) & "/12/29"

        End If
    End Sub

    ''' <summary>
    ''' The KeyDown handlers below step focus through the range boxes: Enter or Down goes forward to
    ''' ComboBox7, and Up goes back.
    ''' </summary>
    Private Sub TextBox22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox22.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox21.Focus()
        End If
    End Sub

    Private Sub TextBox21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ComboBox7.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox22.Focus()
        End If
    End Sub

    Private Sub TextBox23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox23.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox20.Focus()
        End If
    End Sub

    Private Sub TextBox20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox20.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ComboBox7.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox23.Focus()

        End If
    End Sub

    Private Sub ComboBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox7.KeyDown
        ' Enter on any item except the fourth goes to the print button. Enter on the fourth item
        ' goes on to the ComboBox6 month picker.
        If e.KeyCode = Keys.Enter And ComboBox7.Text <> ComboBox7.Items(3) Then
            ActiveControl = BindingNavigator1
            PrintToolStripButton.Select()
        End If
        If e.KeyCode = Keys.Enter And ComboBox7.Text = ComboBox7.Items(3) Then
            ActiveControl = ComboBox6
        End If
    End Sub

    Private Sub ComboBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox6.KeyDown
        If e.KeyCode = Keys.Enter Then
            ActiveControl = BindingNavigator1
            PrintToolStripButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' On TabPage1 this calls ne2, and on any other tab it calls ne1.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs)
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            ne2()

        Else
            ne1()

        End If
    End Sub
    ''' <summary>
    ''' Spells a number in words by three-digit groups. 0 and numbers longer than 15 characters
    ''' return fixed words. The number is left-padded to 15 characters, and groups B(1) to B(4) take
    ''' characters 1–3, 4–6, 7–9 and 10–12, the trillion to thousand groups. The last three digits
    ''' are not spelled here, which is why print2 passes a value ending in 000.
    ''' </summary>
    Public Function Adad(ByVal Number As Double) As String
        If Number = 0 Then Adad = "صفر" : Exit Function
        Dim I, H As Byte
        Dim B(4) As Double
        Dim N As String, NumberLen As Byte
        Dim Is_Write As Boolean
        N = Trim(Str$(Number))
        NumberLen = Len(N)
        If NumberLen > 15 Then Adad = "بسيار بزرگ" : Exit Function
        For I = 1 To 15 - NumberLen : N = "0" & N : Next I
        Try
            ' Int(len/3 + 0.99) rounds the group count up. For 13–15 digits the fifth pass calls
            ' Mid with a start below 1, which throws, and the Catch ends the loop after B(1)–B(4)
            ' are filled.
            For I = 1 To Int(NumberLen / 3 + 0.99)
                B(4 - I + 1) = Val(Mid$(N, 3 * (4 - I) + 1, 3))
            Next I
        Catch ex As Exception
        End Try
        ' Is_Write puts " و " only between groups that were actually written. For 1234000, B(3)=1
        ' and B(4)=234, which gives Three(1) million, then " و ", then Three(234) thousand.
        Is_Write = False : N = ""
        For I = 0 To 4
            If B(I) <> 0 Then
                Select Case I
                    Case 1
                        N = N & Three(B(I)) & " تريليون"
                        Is_Write = True
                    Case 2
                        N = N & IIf(Is_Write, " و ", "") & Three(B(I)) & " ميليارد"
                        Is_Write = True
                    Case 3
                        N = N & IIf(Is_Write, " و ", "") & Three(B(I)) & " ميليون"
                        Is_Write = True
                    Case 4
                        N = N & IIf(Is_Write, " و ", "") & Three(B(I)) & " هزار"
                        Is_Write = True
                    Case 5
                        N = N & IIf(Is_Write, " و ", "") & Three(B(I))
                End Select
            End If
        Next I
        Adad = N
    End Function

    ''' <summary>
    ''' Spells 0–999. B holds the hundreds, tens and units digits, and short numbers keep zero
    ''' leading digits. Each tens or units word is added with a leading " و ".
    ''' </summary>
    Public Function Three(ByVal Number As Integer) As String
        Three = ""
        Dim I As Long, J As Long, H As Long
        Dim B(2) As Byte, N As String
        H = Len(Trim$(Str$(Number)))
        If Number = 0 Then Three = "" : Exit Function
        If Number = 100 Then Three = "يكصد" : Exit Function
        If H = 2 Then B(0) = 0
        If H = 1 Then B(0) = 0 : B(1) = 0
        For I = 1 To H
            B(2 - I + 1) = Mid(Trim$(Str$(Number)), H - I + 1, 1)
        Next I
        Select Case B(0)
            Case 1
                Three = "يكصد"
            Case 2
                Three = "دويست"
            Case 3
                Three = "سيصد"
            Case 4
                Three = "چهارصد"
            Case 5
                Three = "پانصد"
            Case 6
                Three = "ششصد"
            Case 7
                Three = "هفتصد"
            Case 8
                Three = "هشتصد"
            Case 9
                Three = "نهصد"
        End Select
        Select Case B(1)
            Case 1
                ' Tens digit 1 picks a teen word from the units digit, so the units-digit words
                ' below are skipped for it.
                Select Case B(2)
                    Case 0
                        Three = Three & " و ده"
                    Case 1
                        Three = Three & " و يازده"
                    Case 2
                        Three = Three & " و دوازده"
                    Case 3
                        Three = Three & " و سيزده"
                    Case 4
                        Three = Three & " و چهارده"
                    Case 5
                        Three = Three & " و پانزده"
                    Case 6
                        Three = Three & " و شانزده"
                    Case 7
                        Three = Three & " و هفده"
                    Case 8
                        Three = Three & " و هجده"
                    Case 9
                        Three = Three & " و نوزده"
                End Select
            Case 2
                Three = Three & " و بيست"
            Case 3
                Three = Three & " و سي"
            Case 4
                Three = Three & " و چهل"
            Case 5
                Three = Three & " و پنجاه"
            Case 6
                Three = Three & " و شصت"
            Case 7
                Three = Three & " و هفتاد"
            Case 8
                Three = Three & " و هشتاد"
            Case 9
                Three = Three & " و نود"
        End Select
        If B(1) <> 1 Then
            Select Case B(2)
                Case 1
                    Three = Three & " و يك"
                Case 2
                    Three = Three & " و دو"
                Case 3
                    Three = Three & " و سه"
                Case 4
                    Three = Three & " و چهار"
                Case 5
                    Three = Three & " و پنج"
                Case 6
                    Three = Three & " و شش"
                Case 7
                    Three = Three & " و هفت"
                Case 8
                    Three = Three & " و هشت"
                Case 9
                    Three = Three & " و نه"
            End Select
        End If
        ' Below three digits there is no hundreds word, so the text starts with the
        ' three-character " و ". Mid drops it: 45 becomes " و چهل و پنج" and then "چهل و پنج".
        Three = IIf(H < 3, Mid$(Three, 4, Len(Three) - 3), Three)
        Return (Three)
    End Function
    ''' <summary>
    ''' Builds the amount in words and shows the report. Nothing is spelled, stored or shown unless
    ''' TextBox5 trims to fewer than 16 characters. The report object is always closed and disposed.
    ''' </summary>
    Public Sub print2()
        Dim Rprt As New sanad1
        Call rep_set.seting(Rprt, "", "", "", "")
        If Len(Trim(TextBox5.Text)) < 16 Then
            Dim mab As String
            If Len(Trim(TextBox5.Text)) > 3 Then
                ' Me.s is the public field s, not the local mab above. When its last
                ' three digits spell as nothing (all zero), no " و " part is appended.
                If Trim(Three(Mid(Trim(Me.s), Len(Trim(Me.s)) - 2, 3))) = "" Then
                    ' For 1234567, Adad("1234000") spells the upper part and Three("567") the
                    ' rest. When the last three digits are all zero, only the upper part plus the
                    ' currency word is used.
                    mab = Adad(Mid(Trim(sa), 1, Len(Trim(sa)) - 3) & "000") & " ریال"
                Else
                    mab = Adad(Mid(Trim(sa), 1, Len(Trim(sa)) - 3) & "000") & " و " & Three(Mid(Trim(sa), Len(Trim(sa)) - 2, 3)) & " ریال"
                End If
            Else
                mab = Three(Trim(sa)) & " ریال"
            End If

            Dim cmd As SqlCommand
            cmd = New SqlCommand()
            ' ExecuteNonQuery does not open the connection, so Form_voroda.con must already be
            ' open. With no WHERE clause, every row of mab gets the new text.
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " update mab set mab=@mab "
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@mab", mab)
            cmd.ExecuteNonQuery()
            ' Limits the report to the current fiscal year and to document t. Both values are
            ' joined into the formula as raw text.
            Rprt.RecordSelectionFormula = "{sanad.salmali}=" + codesalmali + " and {sanad.code_s}=" & t
            Form_gozaresh.CrystalReportViewer1.ReportSource = Rprt

            Form_gozaresh.ShowDialog()
            ' The report source is detached after the modal dialog closes, so the viewer holds no
            ' reference to the report disposed below.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        End If
        Rprt.Close()
        Rprt.Dispose()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox19.Text = TextBox2.Text
    End Sub
    Private Sub TextBox16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged
        TextBox15.Text = TextBox16.Text
    End Sub
    ''' <summary>
    ''' A new start code is copied to the end code, so a single code is searched until the end is
    ''' edited.
    ''' </summary>
    Private Sub TextBox22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged
        TextBox21.Text = TextBox22.Text
    End Sub
    Private Sub TextBox23_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox23.TextChanged

        ' Removes slashes, reads the digits as a number and formats them as ####/##/##. For
        ' example, 14000115 becomes 1400/01/15, and formatted text formats to itself again. The
        ' caret moves to the end so typing goes on there, and the end date follows the start date.
        TextBox23.Text = Format(Val(Replace(TextBox23.Text, "/", "")), "####/##/##")
        TextBox23.SelectionStart = Len(TextBox23.Text)
        TextBox20.Text = TextBox23.Text
    End Sub
    Private Sub TextBox20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged
        TextBox20.Text = Format(Val(Replace(TextBox20.Text, "/", "")), "####/##/##")
        TextBox20.SelectionStart = Len(TextBox20.Text)
    End Sub
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged

    End Sub
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged

    End Sub
    Private Sub ComboBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox7.KeyPress
        ' Overwrites the character of each key pressed in ComboBox7.
        e.KeyChar = ""
    End Sub
    Private Sub ComboBox7_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox7.KeyUp
        ' Delete resets the choice to the first item, and F6 calls preint_k.
        If e.KeyCode = Keys.Delete Then
            ComboBox7.Text = Trim(ComboBox7.Items(0))
        End If
        If e.KeyCode = Keys.F6 Then
            preint_k()
        End If
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' The search dialog opens only when the selected tab is named TabItem1.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Form_yafte_sanad_kol_a.ShowDialog()
        End If

    End Sub

End Class
