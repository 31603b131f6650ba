' Saves each option on this settings form to the database as soon as its control changes, with one
' UPDATE per event. Most handlers write one column of the samat table for the row matched by the
' five code values that AddCodeParameters binds. A few instead write every row of samat, the
' shercat table through setconsys(), or the sal_mali row chosen by id_salmali. Checkboxes are
' saved on Click and again when Space is released, and each write stores the control's current
' state, so a repeat stores the same value. Option Compare Text makes the text matching in
' ComboBox2's Select Case ignore case.
Option Compare Text

Partial Public Class Form_Tanzimat1
    Inherits System.Windows.Forms.Form

    Private Sub AddCodeParameters(ByVal Cmd As SqlClient.SqlCommand)
        Cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        Cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        Cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        Cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        Cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
    End Sub

    ''' <summary>
    ''' Stores c6's state in TakrarArtiklSanad for the current code row. The command runs at once on
    ''' the connection from setcon(), and no error is caught, so a database failure leaves this
    ''' handler as an exception.
    ''' </summary>
    Private Sub C6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C6.Click
        Dim Cmd3 As New SqlClient.SqlCommand
        Cmd3.Connection = setcon()
        Cmd3.CommandText = " update samat set TakrarArtiklSanad=@TakrarArtiklSanad where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Cmd3.Parameters.AddWithValue("@TakrarArtiklSanad", c6.Checked)
        AddCodeParameters(Cmd3)
        Cmd3.CommandType = CommandType.Text
        Cmd3.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Space-key twin of C6_Click: the same UPDATE runs after the key is released and writes
    ''' whatever Checked holds at that moment.
    ''' </summary>
    Private Sub C6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C6.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim Cmd3 As New SqlClient.SqlCommand
            Cmd3.Connection = setcon()
            Cmd3.CommandText = " update samat set TakrarArtiklSanad=@TakrarArtiklSanad where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            Cmd3.Parameters.AddWithValue("@TakrarArtiklSanad", c6.Checked)
            AddCodeParameters(Cmd3)
            Cmd3.CommandType = CommandType.Text
            Cmd3.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Checking C11 clears C12 and CheckBox15, so a user check leaves C11 as the only one of the
    ''' three that is checked. Setting Checked from code does not raise Click, so the other boxes'
    ''' Click handlers do not run here. This one UPDATE writes all three columns together, so the
    ''' row gets the same trio the boxes show. Unchecking C11 leaves the others as they are, so all
    ''' three may end false.
    ''' </summary>
    Private Sub C11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C11.Click
        If C11.Checked Then
            C12.Checked = False
            CheckBox15.Checked = False
        End If
        Dim Cmd3 As New SqlClient.SqlCommand
        Cmd3.Connection = setcon()
        Cmd3.CommandText = " update samat set CopySharhKoli=@CopySharhKoli,CopyNameHesab=@CopyNameHesab,CopySharhAsRadifGabl=@CopySharhAsRadifGabl where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Cmd3.Parameters.AddWithValue("@CopySharhKoli", C11.Checked)
        Cmd3.Parameters.AddWithValue("@CopyNameHesab", C12.Checked)
        Cmd3.Parameters.AddWithValue("@CopySharhAsRadifGabl", CheckBox15.Checked)
        AddCodeParameters(Cmd3)
        Cmd3.CommandType = CommandType.Text
        Cmd3.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Same as C11_Click on Space release; the clearing step repeats before the save so the stored
    ''' trio matches the boxes.
    ''' </summary>
    Private Sub C11_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C11.KeyUp
        If e.KeyCode = Keys.Space Then
            If C11.Checked Then
                C12.Checked = False
                CheckBox15.Checked = False
            End If
            Dim Cmd3 As New SqlClient.SqlCommand
            Cmd3.Connection = setcon()
            Cmd3.CommandText = " update samat set CopySharhKoli=@CopySharhKoli,CopyNameHesab=@CopyNameHesab,CopySharhAsRadifGabl=@CopySharhAsRadifGabl where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            Cmd3.Parameters.AddWithValue("@CopySharhKoli", C11.Checked)
            Cmd3.Parameters.AddWithValue("@CopyNameHesab", C12.Checked)
            Cmd3.Parameters.AddWithValue("@CopySharhAsRadifGabl", CheckBox15.Checked)
            AddCodeParameters(Cmd3)
            Cmd3.CommandType = CommandType.Text
            Cmd3.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Mirror of C11_Click with C12 as the box kept: checking C12 clears C11 and CheckBox15, then
    ''' all three flags are saved in one statement. For example, with C11 checked, a click on C12
    ''' stores false, true, false.
    ''' </summary>
    Private Sub C12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C12.Click
        If C12.Checked Then
            C11.Checked = False
            CheckBox15.Checked = False
        End If
        Dim Cmd3 As New SqlClient.SqlCommand
        Cmd3.Connection = setcon()
        Cmd3.CommandText = " update samat set CopySharhKoli=@CopySharhKoli,CopyNameHesab=@CopyNameHesab,CopySharhAsRadifGabl=@CopySharhAsRadifGabl where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Cmd3.Parameters.AddWithValue("@CopySharhKoli", C11.Checked)
        Cmd3.Parameters.AddWithValue("@CopyNameHesab", C12.Checked)
        Cmd3.Parameters.AddWithValue("@CopySharhAsRadifGabl", CheckBox15.Checked)
        AddCodeParameters(Cmd3)
        Cmd3.CommandType = CommandType.Text
        Cmd3.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Space-key twin of C12_Click, with the same clearing and the same three-column save.
    ''' </summary>
    Private Sub C12_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles C12.KeyUp
        If e.KeyCode = Keys.Space Then
            If C12.Checked Then
                C11.Checked = False
                CheckBox15.Checked = False
            End If
            Dim Cmd3 As New SqlClient.SqlCommand
            Cmd3.Connection = setcon()
            Cmd3.CommandText = " update samat set CopySharhKoli=@CopySharhKoli,CopyNameHesab=@CopyNameHesab,CopySharhAsRadifGabl=@CopySharhAsRadifGabl where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            Cmd3.Parameters.AddWithValue("@CopySharhKoli", C11.Checked)
            Cmd3.Parameters.AddWithValue("@CopyNameHesab", C12.Checked)
            Cmd3.Parameters.AddWithValue("@CopySharhAsRadifGabl", CheckBox15.Checked)
            AddCodeParameters(Cmd3)
            Cmd3.CommandType = CommandType.Text
            Cmd3.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' Saves c7 to KontrolSabtDaramadha for the current code row. Errors are not caught.
    ''' </summary>
    Private Sub c7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c7.Click
        Dim Cmd3 As New SqlClient.SqlCommand
        Cmd3.Connection = setcon()
        Cmd3.CommandText = " update samat set KontrolSabtDaramadha=@KontrolSabtDaramadha where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Cmd3.Parameters.AddWithValue("@KontrolSabtDaramadha", c7.Checked)
        AddCodeParameters(Cmd3)
        Cmd3.CommandType = CommandType.Text
        Cmd3.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Space-key twin of c7_Click.
    ''' </summary>
    Private Sub c7_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c7.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim Cmd3 As New SqlClient.SqlCommand
            Cmd3.Connection = setcon()
            Cmd3.CommandText = " update samat set KontrolSabtDaramadha=@KontrolSabtDaramadha where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            Cmd3.Parameters.AddWithValue("@KontrolSabtDaramadha", c7.Checked)
            AddCodeParameters(Cmd3)
            Cmd3.CommandType = CommandType.Text
            Cmd3.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Unlike the row-scoped handlers, this UPDATE has no WHERE clause, so ch1's state goes into
    ''' AmzakonandeDaryaft in every samat row, whatever the codes. No AddCodeParameters call is
    ''' needed because the SQL has no code parameters.
    ''' </summary>
    Private Sub ch1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch1.Click
        Dim Cmd6 As New SqlClient.SqlCommand
        Cmd6.Connection = setcon()
        Cmd6.CommandText = " update samat set AmzakonandeDaryaft=@AmzakonandeDaryaft    "
        Cmd6.Parameters.AddWithValue("@AmzakonandeDaryaft", ch1.Checked)
        Cmd6.CommandType = CommandType.Text
        Cmd6.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Space-key twin of ch1_Click, also without a WHERE clause.
    ''' </summary>
    Private Sub ch1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ch1.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim Cmd6 As New SqlClient.SqlCommand
            Cmd6.Connection = setcon()
            Cmd6.CommandText = " update samat set AmzakonandeDaryaft=@AmzakonandeDaryaft       "
            Cmd6.Parameters.AddWithValue("@AmzakonandeDaryaft", ch1.Checked)
            Cmd6.CommandType = CommandType.Text
            Cmd6.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Writes ch2 to AmzakonandePardakht in every samat row, as ch1 does for its own column.
    ''' </summary>
    Private Sub ch2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch2.Click
        Dim Cmd6 As New SqlClient.SqlCommand
        Cmd6.Connection = setcon()
        Cmd6.CommandText = " update samat set AmzakonandePardakht=@AmzakonandePardakht       "
        Cmd6.Parameters.AddWithValue("@AmzakonandePardakht", ch2.Checked)
        Cmd6.CommandType = CommandType.Text
        Cmd6.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Space-key twin of ch2_Click, also for all rows.
    ''' </summary>
    Private Sub ch2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ch2.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim Cmd6 As New SqlClient.SqlCommand
            Cmd6.Connection = setcon()
            Cmd6.CommandText = " update samat set AmzakonandePardakht=@AmzakonandePardakht      "
            Cmd6.Parameters.AddWithValue("@AmzakonandePardakht", ch2.Checked)
            Cmd6.CommandType = CommandType.Text
            Cmd6.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Writes ch3 to AmzakonandeDafater in every samat row, with no code filter.
    ''' </summary>
    Private Sub ch3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch3.Click
        Dim Cmd6 As New SqlClient.SqlCommand
        Cmd6.Connection = setcon()
        Cmd6.CommandText = " update samat set AmzakonandeDafater=@AmzakonandeDafater        "
        Cmd6.Parameters.AddWithValue("@AmzakonandeDafater", ch3.Checked)
        Cmd6.CommandType = CommandType.Text
        Cmd6.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Space-key twin of ch3_Click, also for all rows.
    ''' </summary>
    Private Sub ch3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ch3.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim Cmd6 As New SqlClient.SqlCommand
            Cmd6.Connection = setcon()
            Cmd6.CommandText = " update samat set AmzakonandeDafater=@AmzakonandeDafater       "
            Cmd6.Parameters.AddWithValue("@AmzakonandeDafater", ch3.Checked)
            Cmd6.CommandType = CommandType.Text
            Cmd6.ExecuteNonQuery()
        End If
    End Sub
    ''' <summary>
    ''' Writes ch4 to AmzakonandeTaraz in every samat row, with no code filter.
    ''' </summary>
    Private Sub ch4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ch4.Click
        Dim Cmd6 As New SqlClient.SqlCommand
        Cmd6.Connection = setcon()
        Cmd6.CommandText = " update samat set AmzakonandeTaraz=@AmzakonandeTaraz         "
        Cmd6.Parameters.AddWithValue("@AmzakonandeTaraz", ch4.Checked)
        Cmd6.CommandType = CommandType.Text
        Cmd6.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Space-key twin of ch4_Click, also for all rows.
    ''' </summary>
    Private Sub ch4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ch4.KeyUp
        If e.KeyCode = Keys.Space Then
            Dim Cmd6 As New SqlClient.SqlCommand
            Cmd6.Connection = setcon()
            Cmd6.CommandText = " update samat set AmzakonandeTaraz=@AmzakonandeTaraz    "
            Cmd6.Parameters.AddWithValue("@AmzakonandeTaraz", ch4.Checked)
            Cmd6.CommandType = CommandType.Text
            Cmd6.ExecuteNonQuery()
        End If
    End Sub
    Private Sub ComboBox13_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox13.SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' Stores the zero-based SelectedIndex in NoeChepSanad for every samat row, because the
    ''' statement has no WHERE. When the selection is cleared, the index is -1 and that value is
    ''' stored.
    ''' </summary>
    Private Sub ComboBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox7.SelectedIndexChanged
        Dim Cmd6 As New SqlClient.SqlCommand
        Cmd6.Connection = setcon()
        Cmd6.CommandText = " update samat set NoeChepSanad=@NoeChepSanad "
        Cmd6.Parameters.AddWithValue("@NoeChepSanad", ComboBox7.SelectedIndex)

        Cmd6.CommandType = CommandType.Text
        Cmd6.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Stores ComboBox6's zero-based index in FormatSanadhazine for the current code row only.
    ''' </summary>
    Private Sub ComboBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox6.SelectedIndexChanged
        Dim Cmd6 As New SqlClient.SqlCommand
        Cmd6.Connection = setcon()
        Cmd6.CommandText = " update samat set FormatSanadhazine=@FormatSanadhazine where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Cmd6.Parameters.AddWithValue("@FormatSanadhazine", ComboBox6.SelectedIndex)
        AddCodeParameters(Cmd6)
        Cmd6.CommandType = CommandType.Text
        Cmd6.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Stores c9's state in the shercat table through setconsys() rather than in samat. The text
    ''' "1" or "0" is encrypted by Encryptor.EncryptText with the literal key argument, then turned
    ''' into UTF-8 bytes. The bytes are kept in the form-level byte_arry, which the other encrypting
    ''' handlers overwrite.
    ''' </summary>
    Private Sub c9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c9.Click
        If c9.Checked = True Then
            byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("1", "123Ersal"))
        Else
            byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "123Ersal"))
        End If
        ' The handler tries to open con_Sys first and ignores any failure, such as the connection
        ' already being open, so the update is attempted either way.
        Try
            Fensaro.set_data.con_Sys.Open()
        Catch ex As Exception
        End Try
        Dim Cmd6 As New SqlClient.SqlCommand
        Cmd6.Connection = setconsys()
        ' With no WHERE clause, every shercat row gets the same encrypted flag.
        Cmd6.CommandText = " update shercat set Ersal=@Ersal   "
        Cmd6.CommandType = CommandType.Text
        Cmd6.Parameters.AddWithValue("@Ersal", byte_arry)
        ' A failed update is reported to the user with the error message.
        Try
            Cmd6.ExecuteNonQuery()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End Try
    End Sub
    ''' <summary>
    ''' Space-key twin of c9_Click, except that a failed update is swallowed silently instead of
    ''' shown to the user.
    ''' </summary>
    Private Sub c9_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c9.KeyUp
        If e.KeyCode = Keys.Space Then
            If c9.Checked = True Then
                byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("1", "123Ersal"))
            Else
                byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText("0", "123Ersal"))
            End If
            Try
                Fensaro.set_data.con_Sys.Open()
            Catch ex As Exception
            End Try
            Dim Cmd6 As New SqlClient.SqlCommand
            Cmd6.Connection = setconsys()
            Cmd6.CommandText = " update shercat set Ersal=@Ersal   "
            Cmd6.CommandType = CommandType.Text
            Cmd6.Parameters.AddWithValue("@Ersal", byte_arry)
            Try
                Cmd6.ExecuteNonQuery()
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Runs on every key release in the box, including arrows and Backspace. Each keystroke
    ''' re-encrypts the trimmed text and rewrites RozeErsal in every shercat row. An emptied box
    ''' stores the encryption of an empty string. The key argument differs from the one c9 uses, so
    ''' the two columns are encrypted under different keys.
    ''' </summary>
    Private Sub TextboxX_fensaro3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaro3.KeyUp
        byte_arry = System.Text.Encoding.UTF8.GetBytes(Encryptor.EncryptText(TextboxX_fensaro3.Text.Trim, "123RozeErsal"))
        Try
            Fensaro.set_data.con_Sys.Open()
        Catch ex As Exception
        End Try
        Dim Cmd6 As New SqlClient.SqlCommand
        Cmd6.Connection = setconsys()
        Cmd6.CommandText = " update shercat set RozeErsal=@RozeErsal   "
        Cmd6.CommandType = CommandType.Text
        Cmd6.Parameters.AddWithValue("@RozeErsal", byte_arry)
        Try
            Cmd6.ExecuteNonQuery()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End Try
    End Sub
    ''' <summary>
    ''' Turns the chosen text into a 1-based code by comparing it, trimmed and ignoring case, with
    ''' the first three items. For example, text matching Items(1) stores 2, and text matching none
    ''' of them stores 0. The other combos store SelectedIndex, but here a listed item's stored
    ''' value is one higher than its index.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        Dim kotrol_sh_fish As Integer
        Dim Cmd31 As New SqlClient.SqlCommand
        Cmd31.Connection = setcon()
        Cmd31.CommandText = " update samat set kotrol_sh_fish=@kotrol_sh_fish where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        ' Cases are tested in order, and each reads Items(n) only when reached. The list therefore
        ' needs at least three items unless the text matches an earlier one; otherwise Items
        ' throws ArgumentOutOfRangeException.
        Select Case Trim(ComboBox2.Text)
            Case Trim(ComboBox2.Items(0))
                kotrol_sh_fish = 1
            Case Trim(ComboBox2.Items(1))
                kotrol_sh_fish = 2
            Case Trim(ComboBox2.Items(2))
                kotrol_sh_fish = 3
            Case Else
                kotrol_sh_fish = 0
        End Select
        Cmd31.Parameters.AddWithValue("@kotrol_sh_fish", kotrol_sh_fish)
        AddCodeParameters(Cmd31)
        Cmd31.CommandType = CommandType.Text
        Cmd31.ExecuteNonQuery()
    End Sub
    Private Sub ComboBox8_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged
        Dim Cmd2 As New SqlClient.SqlCommand
        Cmd2.Connection = setcon()
        Cmd2.CommandText = " update samat set SortListBank=@SortListBank where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Cmd2.Parameters.AddWithValue("@SortListBank", ComboBox8.SelectedIndex)
        AddCodeParameters(Cmd2)
        Cmd2.CommandType = CommandType.Text
        ' Errors from this update are shown to the user, since a failed save leaves the old sort
        ' order.
        Try
            Cmd2.ExecuteNonQuery()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End Try
    End Sub
    ''' <summary>
    ''' When Space is released in column index 4, the fifth column, EndEdit commits the cell's
    ''' pending edit at once instead of waiting for the cell to lose focus. If no cell is current,
    ''' CurrentCell is Nothing, and the resulting exception is swallowed, as is any failure from
    ''' EndEdit.
    ''' </summary>
    Private Sub DataGridView3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyUp
        If e.KeyCode = Keys.Space Then
            Try
                If DataGridView3.CurrentCell.ColumnIndex = 4 Then
                    DataGridView3.EndEdit()
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Commits the same column on mouse release, so a mouse edit there is committed just as a Space
    ''' press is.
    ''' </summary>
    Private Sub DataGridView3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView3.MouseUp
        Try
            If DataGridView3.CurrentCell.ColumnIndex = 4 Then
                DataGridView3.EndEdit()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Stores C10's zero-based index in NoeChapFish for the current code row.
    ''' </summary>
    Private Sub C10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C10.SelectedIndexChanged
        Dim Cmd6 As New SqlClient.SqlCommand
        Cmd6.Connection = setcon()
        Cmd6.CommandText = " update samat set NoeChapFish=@NoeChapFish where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Cmd6.Parameters.AddWithValue("@NoeChapFish", C10.SelectedIndex)
        AddCodeParameters(Cmd6)
        Cmd6.CommandType = CommandType.Text
        Cmd6.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Targets sal_mali rather than samat and adds a code filter from id_salmali on top of the five
    ''' codes, so only that record changes.
    ''' </summary>
    Private Sub ComboBox9_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox9.SelectedIndexChanged
        Dim Cmd6 As New SqlClient.SqlCommand
        Cmd6.Connection = setcon()
        Cmd6.CommandText = " update sal_mali set TabileArgamBeMelion=@TabileArgamBeMelion where  code=@code  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Cmd6.Parameters.AddWithValue("@TabileArgamBeMelion", ComboBox9.SelectedIndex)
        ' CStr turns id_salmali into text for @code, and the If sends an empty string in place of
        ' Nothing, as AddCodeParameters does for the other codes.
        Cmd6.Parameters.AddWithValue("@code", If(CStr(id_salmali), ""))
        AddCodeParameters(Cmd6)
        Cmd6.CommandType = CommandType.Text
        Cmd6.ExecuteNonQuery()
        ' These lines run only after the save succeeds; if ExecuteNonQuery throws, they are
        ' skipped. They set TagsimArgam and the caption ArgaBe to match the choice. Index 0 gives
        ' 1000 with a thousand-rial caption, index 1 gives 1000000 with a million-rial caption,
        ' and index 2 gives 1 with a rial caption. Any other index, such as -1, leaves both values
        ' as they were.
        If ComboBox9.SelectedIndex = 0 Then
            TagsimArgam = 1000
            ArgaBe = "(ارقام به هزار ریال)"
        End If
        If ComboBox9.SelectedIndex = 1 Then
            TagsimArgam = 1000000
            ArgaBe = "(ارقام به میلیون ریال)"
        End If
        If ComboBox9.SelectedIndex = 2 Then
            TagsimArgam = 1
            ArgaBe = "(ارقام به ریال)"
        End If
    End Sub
    ''' <summary>
    ''' Stores ComboBox10's zero-based index in FormaResidChek for the current code row.
    ''' </summary>
    Private Sub ComboBox10_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox10.SelectedIndexChanged
        Dim Cmd6 As New SqlClient.SqlCommand
        Cmd6.Connection = setcon()
        Cmd6.CommandText = " update samat set FormaResidChek=@FormaResidChek where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Cmd6.Parameters.AddWithValue("@FormaResidChek", ComboBox10.SelectedIndex)
        AddCodeParameters(Cmd6)
        Cmd6.CommandType = CommandType.Text
        Cmd6.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Stores ComboBox11's zero-based index in sabtdaramad for the current code row. Errors are not
    ''' caught.
    ''' </summary>
    Private Sub ComboBox11_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox11.SelectedIndexChanged
        Dim Cmd6 As New SqlClient.SqlCommand
        Cmd6.Connection = setcon()
        Cmd6.CommandText = " update samat set sabtdaramad=@sabtdaramad where code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        Cmd6.Parameters.AddWithValue("@sabtdaramad", ComboBox11.SelectedIndex)
        AddCodeParameters(Cmd6)
        Cmd6.CommandType = CommandType.Text
        Cmd6.ExecuteNonQuery()
    End Sub

End Class
