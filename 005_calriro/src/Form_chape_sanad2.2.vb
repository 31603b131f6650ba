' Lets the user pick a range of sanad1 rows to print, either by code_s numbers or by date_s dates,
' and string comparisons in the file ignore case. Checking a radio button enables its pair of text
' boxes and clears the other pair. It then fills the pair with the lowest and highest value among
' rows matching the six current set_data keys. Date boxes reformat their digits as ####/##/##. In
' either combo box, F6 clears print_mostagim and then calls print.
Option Compare Text

Imports System.Drawing.Printing
Imports System.Data.SqlClient

Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop

Partial Public Class Form_chape_sanad2
    Inherits System.Windows.Forms.Form

#Region "Radio_change"

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Try
            If RadioButton1.Checked = True Then

                TextBox1.Enabled = True
                TextBox2.Enabled = True
                TextBox3.Enabled = False
                TextBox4.Enabled = False
                ' Clearing TextBox3 fires TextBox3_TextChanged, which reformats it and copies its
                ' text into TextBox4.
                TextBox3.Text = ""
                TextBox4.Text = ""
                Try
                    ' Any query failure is swallowed, so TextBox1 and TextBox2 then keep whatever
                    ' text they had before.
                    TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)

                    TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                Catch ex As Exception

                End Try
                ' Focus and selection let the user type over the suggested start value at once.
                Me.ActiveControl = TextBox1
                TextBox1.SelectAll()
            End If
        Catch ex As Exception

        End Try

    End Sub


    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            TextBox3.Enabled = True
            TextBox4.Enabled = True
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            Try
                ' Order matters: writing TextBox3 makes its handler overwrite TextBox4, so
                ' TextBox4 must be filled afterwards.
                TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)

                TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
            Catch ex As Exception

            End Try
            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()
        End If
    End Sub


    ''' <summary>
    ''' Serves TextBox1 and TextBox2 despite its name, and lets only digits and backspace through to
    ''' the number boxes.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then

            e.KeyChar = ""

        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Slashes are stripped before reformatting, so the same text can pass through again
        ' unchanged. For example, "14020515" or "1402/05/15" both become "1402/05/15".
        TextBox3.Text = Format(Val(Replace$(TextBox3.Text, "/", "")), "####/##/##")
        ' Replacing Text moves the caret, so it is put back at the end to let typing continue.
        TextBox3.SelectionStart = Len(TextBox3.Text)
        ' Each change to the start date also resets the end date to match, and the user can then
        ' edit the end date.
        TextBox4.Text = TextBox3.Text
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = Format(Val(Replace$(TextBox4.Text, "/", "")), "####/##/##")
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub

#End Region

    Private Sub ComboBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox6.KeyPress, ComboBox7.KeyPress
        ' Typing into either combo box is discarded, so its text changes only through its list or
        ' the Delete key.
        e.KeyChar = ""
    End Sub

#Region "comboBoxkeyUp"


    Private Sub ComboBox7_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox7.KeyUp
        If e.KeyCode = Keys.Delete Then
            ' Delete resets the text to the first list item, which assumes the list has at least
            ' one item.
            ComboBox7.Text = Trim(ComboBox7.Items(0))

        End If

        If e.KeyCode = Keys.F6 Then
            ' F6 clears print_mostagim before calling print.
            print_mostagim = False
            print()
        End If
    End Sub

    Private Sub ComboBox6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox6.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox6.Text = Trim(ComboBox6.Items(0))
        End If
        If e.KeyCode = Keys.F6 Then
            print_mostagim = False
            print()
        End If
    End Sub



#End Region

End Class
