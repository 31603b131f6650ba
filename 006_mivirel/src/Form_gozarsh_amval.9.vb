Imports System.Data.SqlClient

' Handlers of the asset register's filter boxes, after the program's other report filters
' (Form_gozaresh_factora: Enter/Up stepping, digits only, dates laid out as ####/##/##, the "from"
' value copied into "to"). Codes show their names in the disabled box beside them, which the
' print routines read (t28, the warehouse name, switches the warehouse filter on).
Partial Public Class Form_gozarsh_amval
    Inherits System.Windows.Forms.Form

    Private Sub Form_gozarsh_amval_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If ComboBox3.Items.Count > 0 And ComboBox3.SelectedIndex < 0 Then ComboBox3.SelectedIndex = 0
        t1.Focus()
    End Sub

    ' The form sees keys first (KeyPreview): F6 prints, Esc closes, as the buttons say.
    Private Sub Form_gozarsh_amval_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F6 Then print()
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub kadr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown, TextBox2.KeyDown, TextBox3.KeyDown, TextBox4.KeyDown, t1.KeyDown, t3.KeyDown, t5.KeyDown, t7.KeyDown, t9.KeyDown, t11.KeyDown, t13.KeyDown, t15.KeyDown, t17.KeyDown, t18.KeyDown, t19.KeyDown, t20.KeyDown, t21.KeyDown, t22.KeyDown, t23.KeyDown, t24.KeyDown, t25.KeyDown, t26.KeyDown, t27.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        If e.KeyCode = Keys.Up Then Me.SelectNextControl(DirectCast(sender, Control), False, True, True, True)
    End Sub

    Private Sub adad_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, t1.KeyPress, t3.KeyPress, t5.KeyPress, t7.KeyPress, t9.KeyPress, t11.KeyPress, t13.KeyPress, t15.KeyPress, t21.KeyPress, t22.KeyPress, t23.KeyPress, t24.KeyPress, t25.KeyPress, t26.KeyPress, t27.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then e.KeyChar = ""
    End Sub

    ' Dates: the digits laid out as 1402/03/15; a "from" date is copied into its "to" date.
    Private Sub tarikh_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged, TextBox4.TextChanged, t17.TextChanged, t18.TextChanged, t19.TextChanged, t20.TextChanged
        Dim t As TextBox = DirectCast(sender, TextBox)
        Dim f As String = If(Val(Replace(t.Text, "/", "")) = 0, "", Format(Val(Replace(t.Text, "/", "")), "####/##/##"))
        If t.Text <> f Then t.Text = f
        t.SelectionStart = Len(t.Text)
        If sender Is t17 Then t18.Text = t17.Text
        If sender Is t19 Then t20.Text = t19.Text
        If sender Is TextBox4 Then TextBox3.Text = TextBox4.Text
    End Sub

    ' Numbers: a "from" number is copied into its "to" number.
    Private Sub az_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged, t21.TextChanged, t23.TextChanged, t25.TextChanged
        If sender Is TextBox1 Then TextBox2.Text = TextBox1.Text
        If sender Is t21 Then t22.Text = t21.Text
        If sender Is t23 Then t24.Text = t23.Text
        If sender Is t25 Then t26.Text = t25.Text
    End Sub

    ' The name of a group (t1, t3), an item of the group before it (t5, t7), a place of use of
    ' ledger 102 (t9, t11), a receiver of ledger 101 (t13, t15) or the warehouse (t27) in the box beside it.
    Private Sub code_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged, t3.TextChanged, t5.TextChanged, t7.TextChanged, t9.TextChanged, t11.TextChanged, t13.TextChanged, t15.TextChanged, t27.TextChanged
        Dim t As TextBox = DirectCast(sender, TextBox)
        Dim kenar As TextBox = Nothing, sql As String = ""
        Dim code As String = Trim(t.Text), groh As String = ""
        If sender Is t1 Or sender Is t3 Then sql = "SELECT name FROM groh_kala where salmali=@salmali and code=@code"
        If sender Is t5 Then groh = Trim(t1.Text)
        If sender Is t7 Then groh = Trim(t3.Text)
        If sender Is t5 Or sender Is t7 Then sql = "SELECT name2 FROM kala where salmali=@salmali and code1=@groh and code2=@code"
        If sender Is t9 Or sender Is t11 Or sender Is t13 Or sender Is t15 Then sql = "SELECT name2 FROM hasab_moein where salmali=@salmali and code_h=@code"
        If sender Is t27 Then sql = "SELECT name FROM anbar where salmali=@salmali and code=@code"
        Select Case True
            Case sender Is t1 : kenar = t2
            Case sender Is t3 : kenar = t4
            Case sender Is t5 : kenar = t6
            Case sender Is t7 : kenar = t8
            Case sender Is t9 : kenar = t10
            Case sender Is t11 : kenar = t12
            Case sender Is t13 : kenar = t14
            Case sender Is t15 : kenar = t16
            Case Else : kenar = t28
        End Select
        kenar.Text = ""
        If code = "" Then Exit Sub
        Try
            Dim cmd As New SqlCommand(sql, Form_voroda.con)
            cmd.Parameters.AddWithValue("@salmali", Val(codesalmali))
            cmd.Parameters.AddWithValue("@code", code)
            cmd.Parameters.AddWithValue("@groh", groh)
            Dim name As Object = cmd.ExecuteScalar()
            If name IsNot Nothing AndAlso Not IsDBNull(name) Then kenar.Text = Trim(name.ToString)
        Catch ex As Exception
        End Try
    End Sub
End Class
