' Drives a tabbed Windows Forms dialog. It fills range fields with the smallest and largest date
' and code_s values found in sanad1 for codesalmali, resets lists to their first items and moves
' keyboard focus from field to field on Enter, Down and Up. Form1_Shown reads the shared dafatr
' value to pick a tab, fills that tab's range and calls show1 or show2; otherwise it runs
' form_show1 and opens the first tab. The first tab switches between a code range
' (sanadaz/sanadta) and a Shamsi date range (TextBox2/tarikhta) through tarikhaz and sndaz. Empty
' Catch blocks absorb failures, so a failed query leaves a field as it was.
Imports System.Globalization
Imports System.Data.OleDb
Imports calriro
Imports System.Data.SqlClient
Partial Public Class Form_dafaterhesbdari_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts every tab into its starting state. tarikhaz is checked before sndaz, so
    ''' sndaz_CheckedChanged runs last: it clears the date boxes and unchecks tarikhaz, which leaves
    ''' the first tab in code-range mode. One outer Try covers the whole sequence, so an exception
    ''' in any unguarded step skips every step after it.
    ''' </summary>
    Public  Sub form_show1()
        Try
            tarikhaz.Checked = True
            Try
                ' Fills the second tab's date bounds (TextBox13/14) and code_s bounds
                ' (TextBox11/15) from sanad1 for codesalmali. If one query throws, the rest of
                ' this block is skipped but setup goes on.
                TextBox13.Text = objDbfunctions.FunQry("select min (date) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                TextBox14.Text = objDbfunctions.FunQry("select max (date) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                TextBox11.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                TextBox15.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)

            Catch ex As Exception

            End Try
            sndaz.Checked = True
            Dim dta1 As New DataTable

            Try
                ' Queried again here because sndaz_CheckedChanged only fills these boxes when
                ' Checked actually changes; if sndaz was already checked, the handler did not run.
                sanadaz.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                sanadta.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
            Catch ex As Exception

            End Try

            CheckBox1.Checked = True
            CheckBox7.Checked = True

            TextBox6.Text = "30"
            TextBox10.Text = "30"
            TextBox46.Text = "30"


            ' SelectAll lets the first keystroke replace the value already filled in, instead of
            ' appending to it.
            Me.ActiveControl = sanadaz
            sanadaz.SelectAll()

            Try
                ' Same bounds for the third tab's boxes, guarded separately so a failure here does
                ' not undo the earlier fills.
                TextBox53.Text = objDbfunctions.FunQry("select min (date) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                TextBox54.Text = objDbfunctions.FunQry("select max (date) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                TextBox51.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                TextBox55.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)

            Catch ex As Exception

            End Try

            TextBox28.Text = ""
            TextBox5.Text = ""

            TextBox50.Text = ""
            TextBox48.Text = ""
            TextBox52.Text = ""

            TextBox30.Text = ""
            TextBox31.Text = ""
            TextBox12.Text = ""

            TextBox52.Text = ""
            TextBox49.Text = ""

            ' Items(0) throws on an empty list. The outer Catch absorbs that, so an empty ComboBox
            ' leaves every later default unset.
            ComboBox12.Text = ComboBox12.Items(0)
            ComboBox21.Text = ComboBox21.Items(0)
            ComboBox10.Text = ComboBox10.Items(0)
            ComboBox11.Text = ComboBox11.Items(0)

            ComboBox1.Text = ComboBox1.Items(0)
            ComboBox2.Text = ComboBox2.Items(0)
            ComboBox3.Text = ComboBox3.Items(0)
            ComboBox9.Text = ComboBox9.Items(0)

            ComboBox28.Text = ComboBox28.Items(0)
            ComboBox29.Text = ComboBox29.Items(0)
            ComboBox30.Text = ComboBox30.Items(0)
            ComboBox31.Text = ComboBox31.Items(0)
            ComboBox32.Text = ComboBox32.Items(0)

            ' Clearing and then setting each radio button makes Checked really change, so their
            ' CheckedChanged events are raised even when they were already checked.
            RadioButton3.Checked = False
            RadioButton11.Checked = False

            RadioButton3.Checked = True
            RadioButton11.Checked = True

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' A dafatr of 1 opens TabItem3 with RadioButton11 and the TextBox51/55 code range. A value of
    ''' 2 opens TabItem2 with RadioButton3 and the TextBox11/15 range. The range boxes are filled
    ''' before show1 or show2 is called. Any other value runs form_show1 and opens TabItem1.
    ''' Resetting dafatr to 0 makes the next showing take the default path; if something throws
    ''' first, the reset is skipped and the flag keeps its value.
    ''' </summary>
    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try
            If dafatr = 1 Then

                TabControl1.SelectedTab = TabItem3
                RadioButton11.Checked = True
                TextBox51.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                TextBox55.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                show1()
            ElseIf dafatr = 2 Then
                TabControl1.SelectedTab = TabItem2
                RadioButton3.Checked = True
                TextBox11.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                TextBox15.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)

                show2()
            Else

                form_show1()
                TabControl1.SelectedTab = TabItem1
            End If
            dafatr = 0
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Enter or Down moves on to sanadta only when sanadaz has text. An empty box brings up an
    ''' information prompt and keeps focus here.
    ''' </summary>
    Private Sub sanadaz_KeyDown(sender As [Object], e As System.Windows.Forms.KeyEventArgs) Handles sanadaz.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If sanadaz.Text = "" Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد كنيد ", " پيغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                sanadaz.Focus()
            End If
            If sanadaz.Text <> "" Then sanadta.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Same rule as sanadaz: the next stop is ComboBox1, and Up goes back to sanadaz.
    ''' </summary>
    Private Sub sanadta_KeyDown(sender As [Object], e As System.Windows.Forms.KeyEventArgs) Handles sanadta.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If sanadta.Text = "" Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد كنيد ", " پيغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                sanadta.Focus()
            End If
            If sanadta.Text <> "" Then ComboBox1.Focus()
        End If

        If e.KeyCode = Keys.Up Then sanadaz.Focus()
    End Sub
    ''' <summary>
    ''' Converts a Shamsi date written as yyyy/mm/dd into a Gregorian short date string with
    ''' PersianCalendar, returning 0 for any rejected input; callers test the result with IsDate.
    ''' Example: "1402/01/15" passes both checks, splits into 1402, 01 and 15, and becomes 4 April
    ''' 2023 in the current culture's short format.
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        'گرفتن تاريخ شمسي و تبديل آن به ميلادي
        If Not IsNumeric(ShamsiDate.Replace("/", "")) Then
            Return 0
        End If

        Try
            ' The fixed Substring positions (0 for 4 characters, 5 for 2, 8 for 2) need a
            ' four-digit year and two-digit month and day, so "1402/1/5" (8 characters) is
            ' rejected here.
            If ShamsiDate.Length <> 10 Then
                Return 0
            End If
            Dim pc As New PersianCalendar()
            ' The substrings are converted to Integer implicitly. An impossible date such as
            ' "1402/01/32" makes ToDateTime throw, and the Catch returns 0.
            Dim dt As DateTime = pc.ToDateTime(ShamsiDate.Substring(0, 4), ShamsiDate.Substring(5, 2), ShamsiDate.Substring(8, 2), 0, 0, 0, 0, PersianCalendar.PersianEra)
            Return dt.ToShortDateString()
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Up returns to sanadaz. Enter or Down reaches tarikhta only when the text converts to a valid
    ''' date; otherwise an error message appears and focus stays here.
    ''' </summary>
    Private Sub TextBox2_KeyDown(sender As [Object], e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = sanadaz
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Not IsDate(ShamsiToMiladi(TextBox2.Text)) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Me.ActiveControl = tarikhta
            End If
        End If
    End Sub


    ''' <summary>
    ''' Reformats on every keystroke: slashes are stripped, Val reads the digits (dropping leading
    ''' zeros and stopping at the first non-digit), and the ####/##/## mask fills from the right.
    ''' Typing 14020115 gives 1402/01/15, while a partial 14020 shows as 1/40/20. Assigning Text
    ''' raises TextChanged again, but an already formatted value reformats to itself, so the
    ''' repetition stops.
    ''' </summary>
    Private Sub TextBox2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox2.TextChanged


        TextBox2.Text = If(Replace(TextBox2.Text, "/", "") = "", "", Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##"))
        ' Reassigning Text resets the caret, so it is put back at the end to let typing continue.
        TextBox2.SelectionStart = Len(TextBox2.Text)
        ' Mirrors the start date into tarikhta, so the end date starts out equal to it. tarikhta's
        ' own TextChanged then applies the mask there too.
        tarikhta.Text = TextBox2.Text
    End Sub

    ''' <summary>
    ''' Only the checked state is handled; unchecking does nothing here, and the switch back is done
    ''' by sndaz_CheckedChanged.
    ''' </summary>
    Private Sub tarikhaz_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles tarikhaz.CheckedChanged
        Try
            If tarikhaz.Checked = True Then
                TextBox2.Enabled = True
                tarikhta.Enabled = True

                sanadaz.Enabled = False
                sanadta.Enabled = False
                sanadaz.Text = ""
                sanadta.Text = ""
                TextBox2.Focus()

                ' Order matters: setting TextBox2 copies its value into tarikhta through
                ' TextBox2_TextChanged, so tarikhta must be assigned afterwards or it would keep
                ' the minimum date.
                TextBox2.Text = objDbfunctions.FunQry("select min (date) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                tarikhta.Text = objDbfunctions.FunQry("select max (date) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Switches the first tab to code-range mode and unchecks tarikhaz. Clearing TextBox2 also
    ''' clears tarikhta through TextBox2_TextChanged.
    ''' </summary>
    Private Sub sndaz_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles sndaz.CheckedChanged
        Try
            If sndaz.Checked = True Then
                sanadaz.Focus()
                sanadaz.Enabled = True
                sanadta.Enabled = True
                sanadaz.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)
                sanadta.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & codesalmali & "'", ClsFunction.DataType.Int16)

                tarikhaz.Checked = False
                TextBox2.Enabled = False
                tarikhta.Enabled = False
                TextBox2.Text = ""
                tarikhta.Text = ""

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter moves to ComboBox2 only when ComboBox1 has text. Every typed character, Enter
    ''' included, is then replaced with a null character, so the text can only change by choosing
    ''' from the list.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress


        If ComboBox1.Text <> "" Then
            If e.KeyChar = Chr(13) Then ComboBox2.Focus()
        End If
        e.KeyChar = Nothing
    End Sub

    ''' <summary>
    ''' Up returns to TextBox2. Enter or Down goes on to ComboBox1 only when tarikhta converts to a
    ''' valid date.
    ''' </summary>
    Private Sub tarikhta_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles tarikhta.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Not IsDate(ShamsiToMiladi(tarikhta.Text)) Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Me.ActiveControl = ComboBox1
            End If
        End If
    End Sub

    ''' <summary>
    ''' On Enter, a non-empty box sends focus to ComboBox1, and an empty one keeps focus on
    ''' tarikhta.
    ''' </summary>
    Private Sub tarikhta_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tarikhta.KeyPress
        If tarikhta.Text <> "" Then
            If e.KeyChar = Chr(13) Then ComboBox1.Focus()
        End If
        If tarikhta.Text = "" Then
            If e.KeyChar = Chr(13) Then tarikhta.Focus()
        End If

    End Sub
    ''' <summary>
    ''' Wired to ComboBox33's KeyPress. Every key except Enter is nulled, and Enter moves to
    ''' TextBox5 only when ComboBox2 has text.
    ''' </summary>
    Private Sub ComboBox2_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox33.KeyPress

        If e.KeyChar <> Chr(13) Then e.KeyChar = Nothing


        If ComboBox2.Text <> "" Then
            If e.KeyChar = Chr(13) Then TextBox5.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Up goes back to ComboBox2; Enter or Down moves on to ComboBox3.
    ''' </summary>
    Private Sub TextBox5_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox2.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ComboBox3.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Enter ends on ComboBox3 whether or not TextBox5 is empty.
    ''' </summary>
    Private Sub TextBox5_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress
        If TextBox5.Text = "" Then
            If e.KeyChar = Chr(13) Then TextBox5.Focus()
        End If

        If e.KeyChar = Chr(13) Then ComboBox3.Focus()


    End Sub
    ''' <summary>
    ''' Only Enter passes through, so ComboBox3's text comes from its list.
    ''' </summary>
    Private Sub ComboBox3_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress
        If e.KeyChar <> Chr(13) Then e.KeyChar = Nothing

    End Sub
    ''' <summary>
    ''' Enter leaves ComboBox4 for CheckBox1; Exit Sub stops any further handling in this method.
    ''' </summary>
    Private Sub ComboBox4_KeyDown(sender As [Object], e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = CheckBox1
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Every character is nulled, so ComboBox4 can only change by list selection.
    ''' </summary>
    Private Sub ComboBox4_KeyPress(sender As [Object], e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress
        e.KeyChar = Nothing
    End Sub


    ''' <summary>
    ''' When ComboBox3 shows "ماهيانه", ComboBox4 appears and sndaz and the date boxes are disabled.
    ''' Any other value hides ComboBox4, enables sndaz and re-enables the date boxes only while
    ''' tarikhaz is checked, so code-range mode is left alone.
    ''' </summary>
    Private Sub ComboBox3_TextChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox3.TextChanged

        If ComboBox3.Text = "ماهيانه" Then
            ' Clearing first makes the assignment of "1" a real change even when ComboBox4 already
            ' showed "1".
            ComboBox4.Text = ""
            ComboBox4.Text = "1"
            ComboBox4.Visible = True
            sndaz.Enabled = False
            TextBox2.Enabled = False
            tarikhta.Enabled = False
        Else
            sndaz.Enabled = True
            ComboBox4.Visible = False
            If tarikhaz.Checked = True Then
                TextBox2.Enabled = True
                tarikhta.Enabled = True
            End If

        End If
        ' Any value other than the first item hides ComboBox34 and Label8; this handler never
        ' makes them visible again.
        If Trim(ComboBox3.Text) = Trim(ComboBox3.Items(0)) Then
        Else
            ComboBox34.Visible = False
            Label8.Visible = False
        End If

    End Sub
    
    ''' <summary>
    ''' Enter goes to ComboBox4 only for "ماهيانه", because ComboBox4 is visible only then; other
    ''' values go straight to CheckBox1.
    ''' </summary>
    Private Sub ComboBox3_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown

        If Trim(ComboBox3.Text) <> "ماهيانه" Then
            If e.KeyCode = Keys.Enter Then
                CheckBox1.Focus()
            End If
        End If
        If Trim(ComboBox3.Text) = "ماهيانه" Then
            If e.KeyCode = Keys.Enter Then
                ComboBox4.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The navigator is made the active control first so that selecting ToolStripButton3 puts
    ''' keyboard focus on that button.
    ''' </summary>
    Private Sub CheckBox1_KeyDown(sender As [Object], e As System.Windows.Forms.KeyEventArgs) Handles CheckBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down on TextBox6 also ends at ToolStripButton3.
    ''' </summary>
    Private Sub TextBox6_KeyDown(sender As [Object], e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub

    ''' <summary>
    ''' Same ####/##/## mask as TextBox2; for example, a value of 14021229 becomes 1402/12/29.
    ''' </summary>
    Private Sub tarikhta_TextChanged(sender As System.Object, e As System.EventArgs) Handles tarikhta.TextChanged
        tarikhta.Text = If(Replace(tarikhta.Text, "/", "") = "", "", Format(Val(Replace(tarikhta.Text, "/", "")), "####/##/##"))
        tarikhta.SelectionStart = Len(tarikhta.Text)

    End Sub
    ''' <summary>
    ''' Wired to Button10 and closes the form.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click
        Close()
    End Sub
    ''' <summary>
    ''' Enter or Down moves on only when TextBox29 holds text; otherwise an error is shown and focus
    ''' stays. F1 opens Form_list_hasab_kola modally.
    ''' </summary>
    Private Sub TextBox28_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox28.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then

            If Trim(TextBox29.Text) <> "" Then
                ComboBox12.Focus()
            Else
                Pmsgbox.ShowMessage(1, "حساب مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        If e.KeyCode = Keys.F1 Then
            My.Forms.Form_list_hasab_kola.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' The next stop depends on the range mode: with RadioButton3 checked it is the code range
    ''' (TextBox11), otherwise the date range (TextBox13).
    ''' </summary>
    Private Sub ComboBox12_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBox12.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If RadioButton3.Checked = True Then
                TextBox11.Focus()
            Else
                TextBox13.Focus()

            End If
        End If
        If e.KeyCode = Keys.Up Then
            TextBox28.Focus()
        End If
    End Sub
    ''' <summary>
    ''' TextBox11 moves on to TextBox15, and both range paths meet again at TextBox30.
    ''' </summary>
    Private Sub TextBox11_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox12.Focus()
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox15.Focus()
        End If
    End Sub
    Private Sub TextBox15_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown

        If e.KeyCode = Keys.Up Then
            TextBox11.Focus()
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox30.Focus()
        End If
    End Sub
    Private Sub TextBox13_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox13.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox15.Focus()
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox14.Focus()
        End If
    End Sub
    Private Sub TextBox14_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox14.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox13.Focus()
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox30.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The second tab continues TextBox30, TextBox31, ComboBox21, TextBox12, ComboBox10, ComboBox9,
    ''' CheckBox3 and then the toolbar, with Up stepping back where handled.
    ''' </summary>
    Private Sub TextBox30_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox30.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox14.Focus()
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox31.Focus()
        End If
    End Sub
    Private Sub TextBox31_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox31.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox30.Focus()
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ComboBox21.Focus()
        End If
    End Sub
    Private Sub ComboBox21_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBox21.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox31.Focus()
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox12.Focus()
        End If
    End Sub
    ''' <summary>
    ''' On the third tab, Up goes to ComboBox31 and Enter or Down moves on to ComboBox30.
    ''' </summary>
    Private Sub TextBox52_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox52.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox31.Focus()
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ComboBox30.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Wired to ComboBox34: only Enter passes through.
    ''' </summary>
    Private Sub ComboBox12_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox34.KeyPress
        If e.KeyChar <> Chr(13) Then e.KeyChar = Nothing

    End Sub
    Private Sub ComboBox21_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox21.KeyPress
        If e.KeyChar <> Chr(13) Then e.KeyChar = Nothing

    End Sub
    ''' <summary>
    ''' Enter moves from ComboBox10 to ComboBox9 and then to CheckBox3.
    ''' </summary>
    Private Sub ComboBox10_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBox10.KeyDown
        If e.KeyCode = Keys.Enter Then ComboBox9.Focus()
    End Sub
    Private Sub ComboBox10_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox10.KeyPress
        If e.KeyChar <> Chr(13) Then e.KeyChar = Nothing

    End Sub
    Private Sub ComboBox9_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBox9.KeyDown
        If e.KeyCode = Keys.Enter Then CheckBox3.Focus()
    End Sub
    Private Sub ComboBox9_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox9.KeyPress
        If e.KeyChar <> Chr(13) Then e.KeyChar = Nothing

    End Sub

    ''' <summary>
    ''' ComboBox11 leads to TextBox10, whose Enter or Down ends at ToolStripButton3.
    ''' </summary>
    Private Sub ComboBox11_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBox11.KeyDown
        If e.KeyCode = Keys.Enter Then TextBox10.Focus()
    End Sub
    Private Sub ComboBox11_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox11.KeyPress
        If e.KeyChar <> Chr(13) Then e.KeyChar = Nothing

    End Sub
    ''' <summary>
    ''' The navigator is activated first so that selecting ToolStripButton3 takes effect.
    ''' </summary>
    Private Sub CheckBox3_KeyDown(sender As [Object], e As System.Windows.Forms.KeyEventArgs) Handles CheckBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub
    Private Sub TextBox10_KeyDown(sender As [Object], e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox11.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()

        End If

    End Sub

    ''' <summary>
    ''' Up returns to ComboBox21; Enter or Down moves on to ComboBox10.
    ''' </summary>
    Private Sub TextBox12_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown

        If e.KeyCode = Keys.Up Then
            ComboBox21.Focus()
        ElseIf e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ComboBox10.Focus()
        End If
    End Sub
End Class
