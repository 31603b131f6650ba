' A form for changing a user's password. TextBox1 takes a numeric user code, and TextBox2 shows
' the name looked up for that code. TextBox3 takes the current password and TextBox4 the new one.
' Arrow and Enter keys move focus down this chain. F4, or the save button, runs sabt_a. sabt_a
' checks the code and current password against User_Sys, then writes the new password into
' User_Sys and into several other login tables. Every query uses the shared set_data.con_Sys
' connection, which the Shown handler opens.
Option Compare Text
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar

Public Class Frm_takheir_ramze_karbar
    ''' <summary>
    ''' Shared by both sabt_a checks, so the stored password and the candidate are produced the same
    ''' way.
    ''' </summary>
    Dim Encryptor As New Encrypt

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Moving forward needs a non-empty code and skips the name box, which the lookup fills. F1
        ' opens Frm_karbar modally.
        If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) And TextBox1.Text <> "" Then
            e.Handled = True
            Me.ActiveControl = TextBox3
            TextBox2.SelectAll()
        ElseIf e.KeyCode = Keys.F4 Then
            sabt_a()
        ElseIf e.KeyCode = Keys.F1 Then
            Frm_karbar.ShowDialog()
        End If
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown

        If e.KeyCode = Keys.Up Then
            e.Handled = True
            Me.ActiveControl = TextBox1
            TextBox1.SelectAll()
        ElseIf (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) And TextBox2.Text <> "" Then
            e.Handled = True
            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()
        End If

    End Sub
    ''' <summary>
    ''' Up jumps back to the code box rather than the name box.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            Me.ActiveControl = TextBox1
            TextBox2.SelectAll()
        ElseIf (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) And TextBox3.Text <> "" Then
            e.Handled = True
            Me.ActiveControl = TextBox4
            TextBox4.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' The Up test and the Down/Enter test are separate Ifs, but one key can match only one of
    ''' them.
    ''' </summary>
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()
            e.Handled = True
        End If

        ' Once the new password is entered, focus passes to the navigator's save button.
        If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) And TextBox4.Text <> "" Then
            e.Handled = True
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub
    ''' <summary>
    ''' The connection is opened here because ExecuteNonQuery in sabt_a needs an open connection,
    ''' while Fill opens one itself. If Open throws, for example because the connection is already
    ''' open, the form still loads.
    ''' </summary>
    Private Sub Form16_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            set_data.con_Sys.Open()
        Catch ex As Exception
        End Try
        Me.ActiveControl = TextBox1
        ' Clearing TextBox1 also fires TextBox1_TextChanged, which empties the other boxes as
        ' well.
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        TextBox4.Clear()
    End Sub
    ''' <summary>
    ''' Does nothing but show an error unless all four boxes hold text. A row must match both the
    ''' code and the encrypted current password before anything is written.
    ''' </summary>
    Private Sub sabt_a()
        If TextBox1.Text <> "" And TextBox2.Text <> "" And TextBox3.Text <> "" And TextBox4.Text <> "" Then

            Dim Da As New SqlDataAdapter()
            Dim Ds As New DataSet()
            Da.SelectCommand = New SqlCommand
            Da.SelectCommand.Connection = set_data.con_Sys
            Da.SelectCommand.CommandText = "SELECT * FROM User_Sys where code=@code and ramze=@ramze "
            Da.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
            ' The password is trimmed before encrypting, so leading or trailing spaces never
            ' count. It must be encrypted with the same key string used when it was stored.
            Da.SelectCommand.Parameters.AddWithValue("@ramze", Encryptor.EncryptText(Trim(TextBox3.Text), "alid"))

            Da.SelectCommand.CommandType = CommandType.Text
            Da.Fill(Ds, "User_Sys")
            Dim gd As New DataView(Ds.Tables("User_Sys"))
            Dim i As Integer
            ' DataView.Find searches on the Sort column, so Sort must be set first. If the
            ' password is wrong, the table is empty, Find returns -1 and the error branch runs.
            gd.Sort = "code"
            i = gd.Find(TextBox1.Text)
            If i >= 0 Then
                Dim Sc As New SqlCommand
                Sc.Connection = set_data.con_Sys

                Sc.CommandText = " update User_Sys set ramze=@ramze where code=@code"
                Sc.CommandType = CommandType.Text
                ' The new value uses the same trimmed input and key as the check above, so the
                ' next password change can match it.
                Sc.Parameters.AddWithValue("@ramze", Encryptor.EncryptText(Trim(TextBox4.Text), "alid"))
                Sc.Parameters.AddWithValue("@code", TextBox1.Text)

                Sc.ExecuteNonQuery()

                ' These statements are built as literal strings, so single quotes are doubled. For
                ' example, a code of 1'2 becomes 1''2 inside the quotes.
                Dim code As String = Replace(TextBox1.Text, "'", "''")
                ' Vorod_mali and Vorod_dehyari use the same key string as User_Sys in the ramze
                ' column. vorod_dabirkhane and vorod_payroll use a different key in the pas
                ' column, so their stored values differ.
                modPublic.objDbfunctions.FunQry_Sys(" update Vorod_mali set ramze='" & Replace(Encryptor.EncryptText(Trim(TextBox4.Text), "alid"), "'", "''") & "' where code='" & code & "'", ClsFunction.DataType.DataTable)
                modPublic.objDbfunctions.FunQry_Sys(" update vorod_dabirkhane set pas='" & Replace(Encryptor.EncryptText(Trim(TextBox4.Text), "ENCRYPTION_KEY"), "'", "''") & "' where code='" & code & "'", ClsFunction.DataType.DataTable)
                modPublic.objDbfunctions.FunQry_Sys(" update vorod_payroll set pas='" & Replace(Encryptor.EncryptText(Trim(TextBox4.Text), "ENCRYPTION_KEY"), "'", "''") & "' where code='" & code & "'", ClsFunction.DataType.DataTable)
                modPublic.objDbfunctions.FunQry_Sys(" update Vorod_dehyari set ramze='" & Replace(Encryptor.EncryptText(Trim(TextBox4.Text), "alid"), "'", "''") & "' where code='" & code & "'", ClsFunction.DataType.DataTable)
                ' This table goes through FunQryAnbar instead of FunQry_Sys, and stores the output
                ' of Form_tarif_karbar_a.Translate rather than Encryptor.
                modPublic.objDbfunctions.FunQryAnbar(" update vorod set ramze='" & Replace(Form_tarif_karbar_a.Translate(Trim(TextBox4.Text)), "'", "''") & "' where code='" & code & "'", ClsFunction.DataType.DataTable)

                Pmsgbox.ShowMessage(1, ".کاربر با مشخصات فوق ثبت شد ", "پیغام ", vbOKOnly, vbInformation, vbOKOnly + vbDefaultButton1, vbOKOnly + vbMsgBoxRight, vbOKOnly)
                ' Clearing the code box cascades through TextChanged, resetting the whole form for
                ' the next user.
                TextBox1.Clear()
                TextBox2.Clear()
                TextBox3.Clear()
                TextBox4.Clear()
            Else
                Pmsgbox.ShowMessage(1, "!لطفا اطلاعات را صحیح وارد نمایید", "خطا ", vbOKOnly, vbCritical, vbOKOnly + vbDefaultButton1, vbOKOnly + vbMsgBoxRight, vbOKOnly)
            End If
        Else

            Pmsgbox.ShowMessage(1, "!لطفا اطلاعات را کامل وارد نمایید", "خطا ", vbOKOnly, vbCritical, vbOKOnly + vbDefaultButton1, vbOKOnly + vbMsgBoxRight, vbOKOnly)
        End If

    End Sub
    ''' <summary>
    ''' Runs on every edit of the code box, so the name updates as digits are typed. Both password
    ''' boxes are always wiped, so a changed code needs the passwords re-entered.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextBox1.Text <> "" Then
            Dim Da As New SqlDataAdapter()
            Dim Ds As New DataSet()
            Da.SelectCommand = New SqlCommand
            Da.SelectCommand.Connection = set_data.con_Sys
            Da.SelectCommand.CommandText = "SELECT name  FROM User_Sys where code=@code "
            Da.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
            Da.SelectCommand.CommandType = CommandType.Text
            Da.Fill(Ds, "User_Sys")

            If Ds.Tables("User_Sys").Rows.Count > 0 Then
                ' Only the name column is selected, so Item(0) is the name.
                TextBox2.Text = Ds.Tables("User_Sys").Rows(0).Item(0)
            Else
                TextBox2.Text = ""
            End If
            Ds = Nothing
        End If
        ' A code of only spaces passes the first test and runs the lookup, but the name box is
        ' still emptied here.
        If Trim(TextBox1.Text) = "" Then
            TextBox2.Text = ""
        End If
        TextBox3.Clear()
        TextBox4.Clear()
    End Sub
    ''' <summary>
    ''' One key-up handler covers all four boxes and the navigator, so F4 saves from anywhere on the
    ''' form.
    ''' </summary>
    Private Sub Button3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, TextBox4.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp, TextBox3.KeyUp
        If e.KeyCode = Keys.F4 Then
            sabt_a()
        End If
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_a()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Only digits and Backspace get through. Any other character, such as "a", is blanked, while
    ''' "7" is kept.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If (Not IsNumeric(e.KeyChar)) And (Not ((e.KeyChar = vbBack))) Then
            e.KeyChar = ""
        End If
    End Sub
End Class
