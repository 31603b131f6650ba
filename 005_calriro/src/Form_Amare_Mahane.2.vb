' Lets the user pick a reporting period in the current fiscal year and opens SplashScreen1 with
' that period and a report code. The period is either one of the fixed choices in ComboBox3 or, at
' index 16, a custom range typed into TextBox1 and TextBox2. date_s turns the choice into the
' public min_date and max_date strings in "yyyy/MM/dd" form, taking the year from the fiscal-year
' record. print and print1 check a custom range, then look for unposted documents and offer to
' post them before running date_s and opening the splash dialog. Option Compare Text makes every
' string = and < comparison in this file compare as text.
Option Compare Text
Imports System.Data
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine
Imports TextboxX_fensaroAll
Partial Public Class Form_Amare_Mahane
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Start and end of the period as Persian-calendar "yyyy/MM/dd" strings, written by date_s just
    ''' before SplashScreen1 opens.
    ''' </summary>
    Public min_date As String
    Public max_date As String
    ''' <summary>
    ''' Eight code fields in two sets, suffix 1 and suffix 2; reset sets all of them to zero.
    ''' </summary>
    Public code_g1 As Integer
    Public code_k1 As Integer
    Public code_m1 As Integer
    Public code_t1 As Integer
    Public code_g2 As Integer
    Public code_k2 As Integer
    Public code_m2 As Integer
    Public code_t2 As Integer

    ''' <summary>
    ''' Maps the ComboBox3 choice to min_date and max_date. If the text matches no item, both keep
    ''' their previous values.
    ''' </summary>
    Private Sub date_s()
        ' Index 16 is the custom range and is tested by SelectedIndex, while the fixed choices
        ' below are matched by text.
        If ComboBox3.SelectedIndex = 16 Then
            min_date = Trim(TextBox1.Text)

            max_date = Trim(TextBox2.Text)

        Else
            ' Reads the start date of the current fiscal year for this set_data scope. Rows(0)
            ' throws if no row matches, and only the first row is used.
            Dim dt As DataTable = objDbfunctions.FunQry("SELECT shoro FROM sal_mali where code='" & id_salmali.ToString & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' The year is assumed to be the first four characters of this value.
            Dim smali As String = Trim(dt.Rows(0).Item(0).ToString)
            ' The year's last day: Esfand 29, or 30 in a leap year.
            Dim akharSal As String = RTrim(Mid(smali, 1, 4)) + "/12/" + New System.Globalization.PersianCalendar().GetDaysInMonth(CInt(Val(Mid(smali, 1, 4))), 12).ToString("00")

            ' Items 0 to 11 are single months. For a start of "1402/01/01", item 6 gives
            ' 1402/07/01 to 1402/07/30.
            If Trim(ComboBox3.Text) = Trim(ComboBox3.Items(0)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/01/01"
                ' Months 1 to 6 end on day 31, months 7 to 11 on day 30, and month 12 on day 29, or 30 in a leap year.
                max_date = RTrim(Mid(smali, 1, 4)) + "/01/31"
            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(1)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/02/01"
                max_date = RTrim(Mid(smali, 1, 4)) + "/02/31"
            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(2)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/03/01"
                max_date = RTrim(Mid(smali, 1, 4)) + "/03/31"
            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(3)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/04/01"
                max_date = RTrim(Mid(smali, 1, 4)) + "/04/31"
            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(4)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/05/01"
                max_date = RTrim(Mid(smali, 1, 4)) + "/05/31"
            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(5)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/06/01"
                max_date = RTrim(Mid(smali, 1, 4)) + "/06/31"
            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(6)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/07/01"
                max_date = RTrim(Mid(smali, 1, 4)) + "/07/30"
            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(7)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/08/01"
                max_date = RTrim(Mid(smali, 1, 4)) + "/08/30"
            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(8)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/09/01"
                max_date = RTrim(Mid(smali, 1, 4)) + "/09/30"
            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(9)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/10/01"
                max_date = RTrim(Mid(smali, 1, 4)) + "/10/30"
            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(10)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/11/01"
                max_date = RTrim(Mid(smali, 1, 4)) + "/11/30"
            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(11)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/12/01"
                max_date = akharSal
            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(12)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/01/01"
                max_date = RTrim(Mid(smali, 1, 4)) + "/06/31"

            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(13)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/07/01"
                max_date = akharSal

            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(14)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/01/01"
                max_date = RTrim(Mid(smali, 1, 4)) + "/09/30"

            ElseIf Trim(ComboBox3.Text) = Trim(ComboBox3.Items(15)) Then
                min_date = RTrim(Mid(smali, 1, 4)) + "/01/01"
                max_date = akharSal

            End If

        End If

    End Sub



    ''' <summary>
    ''' Both the button and the toolbar button close the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Puts the form back to its initial state: codes at zero, display boxes empty, and the first
    ''' month selected by text, which is how date_s matches it.
    ''' </summary>
    Private Sub reset()
        code_g1 = 0
        code_g2 = 0
        code_k1 = 0
        code_k2 = 0
        code_m1 = 0
        code_m2 = 0
        code_t1 = 0
        code_t2 = 0

        TextBoxX2.Clear()
        TextBoxX3.Clear()
        TextBoxX5.Clear()
        TextBoxX7.Clear()
        ComboBox3.Text = Trim(ComboBox3.Items(0))
        ComboBox3.Focus()

    End Sub

    ''' <summary>
    ''' Focus that lands in any of these four boxes is moved straight to Button1, so the user cannot
    ''' edit them by keyboard.
    ''' </summary>
    Private Sub TextBoxX2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX5.Enter, TextBoxX3.Enter, TextBoxX2.Enter, TextBoxX7.Enter
        Me.ActiveControl = Button1
    End Sub

    ''' <summary>
    ''' Shared by ComboBox3 and ComboBox1, so both lists take their value only by picking, never by
    ''' typing.
    ''' </summary>
    Private Sub ComboBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ComboBox3.KeyPress, ComboBox1.KeyPress
        e.KeyChar = ""

    End Sub

    ''' <summary>
    ''' Delete returns the choice to the first month, F9 calls nomayash, and F6 calls print.
    ''' </summary>
    Private Sub ComboBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox3.Text = Trim(ComboBox3.Items(0))
        End If
        If e.KeyCode = Keys.F9 Then

            nomayash()

        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If

    End Sub

    ''' <summary>
    ''' Runs on every Shown event, so each display of the form starts from reset.
    ''' </summary>
    Private Sub Form_Amare_Mahane_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()

    End Sub

    ''' <summary>
    ''' Checks the custom range, offers to post any unposted documents, then runs date_s and opens
    ''' SplashScreen1 with noe 15.
    ''' </summary>
    Private Sub print()

        ' And evaluates both sides, so the conversion runs for every choice, but the error appears
        ' only for the custom range.
        If Not IsDate(SFrm_salmali.ShamsiToMiladi(Trim(TextBox1.Text))) And ComboBox3.SelectedIndex = 16 Then

            Pmsgbox.ShowMessage(1, "لطفا (تاریخ از) را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub

        End If


        If Not IsDate(SFrm_salmali.ShamsiToMiladi(Trim(TextBox2.Text))) And ComboBox3.SelectedIndex = 16 Then


            Pmsgbox.ShowMessage(1, "لطفا (تاریخ تا) را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Sub
        End If

        ' The dates are compared as strings, so the order is right only when both use the same
        ' zero-padded form, for example "1402/07/05" < "1402/07/10".
        If Trim(TextBox2.Text) < Trim(TextBox1.Text) And ComboBox3.SelectedIndex = 16 Then
            Pmsgbox.ShowMessage(1, "تاریخ از) از (تاریخ تا) کو چکتر می باشد)", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If

        ' Each end of the custom range must also pass datein_salmali for the current fiscal year.
        If Not datein_salmali(Trim(TextBox1.Text)) And ComboBox3.SelectedIndex = 16 Then

            Pmsgbox.ShowMessage(1, " تاریخ  در محدوده سال مالی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If

        If Not datein_salmali(Trim(TextBox2.Text)) And ComboBox3.SelectedIndex = 16 Then

            Pmsgbox.ShowMessage(1, " تاریخ  در محدوده سال مالی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Sub
        End If

        Dim dtb As New DataTable
        ' Looks for documents of this fiscal year and set_data scope with sabt_m other than 1. The
        ' s1 and s2 strings from Form_Daftare_Etebarat are appended directly into the WHERE clause
        ' as SQL text.
        dtb = objDbfunctions.FunQry("select * from sanad1 where salmali=" & Trim(id_salmali.ToString) & Form_Daftare_Etebarat.s1 & Form_Daftare_Etebarat.s2 & " and sabt_m <> 1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        If dtb.Rows.Count > 0 Then

            ' Yes opens the posting form modally and ends without printing, so the user has to
            ' start the print again afterwards. No goes ahead with the unposted documents still
            ' there.
            If Pmsgbox.ShowMessage(1, "برخی اسناد ثبت نشده است ، آیا می خواهید ثبت شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_sabt_asnad_koli.ShowDialog()
                Exit Sub
            Else
                ' date_s has to run before ShowDialog so min_date and max_date match the current
                ' choice when the splash dialog opens.
                date_s()
                SplashScreen1.noe = 15
                SplashScreen1.ShowDialog()
            End If

        Else
            date_s()
            SplashScreen1.noe = 15
            SplashScreen1.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Uses the same checks and flow as print, but opens SplashScreen1 with noe 28 instead of 15.
    ''' </summary>
    Private Sub print1()
        If Not IsDate(SFrm_salmali.ShamsiToMiladi(Trim(TextBox1.Text))) And ComboBox3.SelectedIndex = 16 Then
            Pmsgbox.ShowMessage(1, "لطفا (تاریخ از) را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If


        If Not IsDate(SFrm_salmali.ShamsiToMiladi(Trim(TextBox2.Text))) And ComboBox3.SelectedIndex = 16 Then
            Pmsgbox.ShowMessage(1, "لطفا (تاریخ تا) را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Sub
        End If
        If Trim(TextBox2.Text) < Trim(TextBox1.Text) And ComboBox3.SelectedIndex = 16 Then
            Pmsgbox.ShowMessage(1, "تاریخ از) از (تاریخ تا) کو چکتر می باشد)", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        If Not datein_salmali(Trim(TextBox1.Text)) And ComboBox3.SelectedIndex = 16 Then
            Pmsgbox.ShowMessage(1, " تاریخ  در محدوده سال مالی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If

        If Not datein_salmali(Trim(TextBox2.Text)) And ComboBox3.SelectedIndex = 16 Then
            Pmsgbox.ShowMessage(1, " تاریخ  در محدوده سال مالی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Sub
        End If

        Dim dtb As New DataTable
        dtb = objDbfunctions.FunQry("select * from sanad1 where salmali=" & Trim(id_salmali.ToString) & Form_Daftare_Etebarat.s1 & Form_Daftare_Etebarat.s2 & " and sabt_m <> 1 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

        If dtb.Rows.Count > 0 Then

            If Pmsgbox.ShowMessage(1, "برخی اسناد ثبت نشده است ، آیا می خواهید ثبت شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_sabt_asnad_koli.ShowDialog()
                Exit Sub
            Else
                date_s()
                SplashScreen1.noe = 28
                SplashScreen1.ShowDialog()
            End If

        Else
            date_s()
            SplashScreen1.noe = 28
            SplashScreen1.ShowDialog()

        End If



    End Sub
End Class
