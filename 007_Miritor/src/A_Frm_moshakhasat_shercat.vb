' Maintains a single organisation record (name, address parts, phone, fax, postal and economic
' codes, and a picture) stored in the sharcat table. On load the form reads the first row into its
' text boxes and picture box, then set_sabt locks or unlocks the fields from the row's sabt and
' flag columns. edit (Edit button or F8) sets flag to 1 and sabt to 0 and unlocks the fields. sabt
' (Save button or F4) writes the fields back with sabt=1 and flag=0, relocks the form and
' refreshes the name shown on the main payroll form. Enter/Down and Up keys move focus through the
' fields in a fixed order.
Imports System.Data.SqlClient
Imports calriro
Imports System.IO

Public Class A_Frm_moshakhasat_shercat
    ''' <summary>
    ''' Shared scratch table reused by sabt, edit, set_sabt and FormClosing; each call overwrites it
    ''' with a fresh query result.
    ''' </summary>
    Private dt As New DataTable
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripButton2.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Start of the keyboard chain: TextBox1, TextBox2, TextBox3, TextBoxX4, TextBoxX5, TextBoxX6,
    ''' TextBox7, TextBox8, Textbox9, then the Save button; Up steps back one field.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox2.Focus()
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then TextBox1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox3.Focus()
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then TextBox2.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBoxX4.Focus()
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Up Then TextBoxX6.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox8.Focus()
    End Sub


    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then TextBox7.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then Textbox9.Focus()
    End Sub
    ''' <summary>
    ''' Saves the form to the database, inserting when the table is empty and otherwise updating,
    ''' then relocks the form through set_sabt.
    ''' </summary>
    Private Sub sabt()
        Dim mypic() As Byte
        ' A disabled Save button means the record is locked, so the F4 shortcut cannot save while
        ' the button is unavailable.
        If SaveToolStripButton.Enabled = False Then
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim mycom As New SqlCommand
        mycom.Connection = ClsFunction.setcon()
        ' An empty table gets an INSERT; otherwise an UPDATE is used.
        dt = objDbfunctions.FunQry("SELECT name FROM sharcat  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count < 1 Then
            mycom.CommandText = "insert into sharcat(name, astan, address, tel, fax, sharhrastan, bakhsh, code_posty, arm, code_egtesadi, sabt, flag)values(@name, @astan, @address, @tel, @fax, @sharhrastan, @bakhsh, @code_posty, @arm, @code_egtesadi, @sabt, @flag)"

        Else
            ' The UPDATE has no WHERE clause, so it rewrites every row; the form treats the table
            ' as holding one record.
            mycom.CommandText = " update sharcat set name=@name,astan=@astan,address=@address,tel=@tel,fax=@fax,sharhrastan=@sharhrastan,bakhsh=@bakhsh,code_posty=@code_posty,arm=@arm,code_egtesadi=@code_egtesadi,flag=@flag,sabt=@sabt "
        End If


        mycom.CommandType = CommandType.Text
        ' Parameter sources follow the column order that Form_moshakhasat_shercat_Load reads, so
        ' address comes from TextBox2 and astan from TextBox3.
        mycom.Parameters.AddWithValue("@name", Trim(TextBox1.Text))
        mycom.Parameters.AddWithValue("@astan", Trim(TextBox3.Text))
        mycom.Parameters.AddWithValue("@address", Trim(TextBox2.Text))
        mycom.Parameters.AddWithValue("@tel", Trim(TextBox7.Text))
        mycom.Parameters.AddWithValue("@fax", Trim(TextBox8.Text))
        mycom.Parameters.AddWithValue("@sharhrastan", Trim(TextBoxX4.Text))
        mycom.Parameters.AddWithValue("@bakhsh", Trim(TextBoxX5.Text))
        mycom.Parameters.AddWithValue("@code_posty", Trim(TextBoxX6.Text))
        ' Val keeps the leading number and yields 0 for text with no leading digits, for example
        ' "123ab" gives 123.
        mycom.Parameters.AddWithValue("@code_egtesadi", Val(Textbox9.Text))
        ' sabt=1 and flag=0 mark the record as saved and no longer being edited, so set_sabt locks
        ' the fields and edit can run again.
        mycom.Parameters.AddWithValue("@sabt", 1)
        mycom.Parameters.AddWithValue("@flag", 0)
        Dim stream As New MemoryStream()
        ' With no image, or an image that cannot be saved in its RawFormat, the exception is
        ' swallowed and the stream stays empty, so @arm receives an empty byte array.
        Try
            PictureBox1.Image.Save(stream, PictureBox1.Image.RawFormat)
        Catch ex As Exception

        End Try
        mypic = stream.ToArray()
        stream.Close()
        mycom.Parameters.AddWithValue("@arm", mypic)

        mycom.ExecuteNonQuery()
        ' Rereads sabt and flag, which are now 1 and 0, so the fields are locked again.
        set_sabt()

        ' Copies the saved name to a text box on the main payroll form.
        Frm_Main_payroll.ToolStripTextBox4.Text = Trim(objDbfunctions.FunQry("select name from sharcat ", ClsFunction.DataType.string).ToString)


    End Sub

    ''' <summary>
    ''' Stops the form from closing while fields are unlocked, unless the table has no row yet.
    ''' </summary>
    Private Sub A_Frm_moshakhasat_shercat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        dt = objDbfunctions.FunQry("SELECT name FROM sharcat  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then Exit Sub
        ' A disabled Edit button means set_sabt_edit left the form editable, so closing is
        ' cancelled after an error message.
        If EditToolStripButton.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the controls from the first row of sharcat; with no rows the fields stay empty and
    ''' set_sabt unlocks them.
    ''' </summary>
    Private Sub Form_moshakhasat_shercat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim mycom As New SqlDataAdapter
        Dim ds As New DataSet

        mycom.SelectCommand = New SqlCommand
        mycom.SelectCommand.Connection = ClsFunction.setcon()
        mycom.SelectCommand.CommandText = "SELECT name,address, astan, sharhrastan, bakhsh, code_posty, tel, fax, code_egtesadi,arm FROM sharcat  "
        mycom.SelectCommand.CommandType = CommandType.Text
        mycom.Fill(ds, "sharcat")
        If ds.Tables("sharcat").Rows.Count > 0 Then
            TextBox1.Text = RTrim(ds.Tables("sharcat").Rows(0).Item(0).ToString)
            TextBox2.Text = RTrim(ds.Tables("sharcat").Rows(0).Item(1).ToString)
            TextBox3.Text = RTrim(ds.Tables("sharcat").Rows(0).Item(2).ToString)
            TextBoxX4.Text = RTrim(ds.Tables("sharcat").Rows(0).Item(3).ToString)
            TextBoxX5.Text = RTrim(ds.Tables("sharcat").Rows(0).Item(4).ToString)
            TextBoxX6.Text = RTrim(ds.Tables("sharcat").Rows(0).Item(5).ToString)
            TextBox7.Text = RTrim(ds.Tables("sharcat").Rows(0).Item(6).ToString)
            TextBox8.Text = RTrim(ds.Tables("sharcat").Rows(0).Item(7).ToString)
            Textbox9.Text = RTrim(ds.Tables("sharcat").Rows(0).Item(8).ToString)
            Try

                ' A DBNull or non-image value makes the cast or Image.FromStream throw, and the
                ' catch clears the picture.
                Dim mil() As Byte = ds.Tables("sharcat").Rows(0).Item(9)
                Dim mstr As New MemoryStream(mil)
                With PictureBox1
                    .Image = Image.FromStream(mstr)
                End With
            Catch ex As Exception
                PictureBox1.Image = Nothing


            End Try
        End If
        ds = Nothing
        ' Applies the locked or unlocked state from the stored sabt and flag values.
        set_sabt()

    End Sub

    Private Sub Form_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Me.TextBox1.Focus()
    End Sub
    Private Sub SaveToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Up Then TextBox3.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBoxX5.Focus()
    End Sub

    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX5.KeyDown
        If e.KeyCode = Keys.Up Then TextBoxX4.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBoxX6.Focus()
    End Sub

    ''' <summary>
    ''' Last field in the chain; Enter or Down moves focus to the tool strip and selects the Save
    ''' button.
    ''' </summary>
    Private Sub TextboxX_chekadAll1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Textbox9.KeyDown

        If e.KeyCode = Keys.Up Then TextBox8.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()

        End If
    End Sub

    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX6.KeyDown
        If e.KeyCode = Keys.Up Then TextBoxX5.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox7.Focus()
    End Sub

    ''' <summary>
    ''' Starts editing. flag is checked before and again after the Yes/No prompt, since another
    ''' instance may set it while the prompt is open.
    ''' </summary>
    Private Sub edit()
        If EditToolStripButton.Enabled = False Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT flag from sharcat  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' flag=1 means another session has already started editing, so this one shows an error
            ' and stops.
            If dt.Rows(0).Item(0) = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT flag from sharcat  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        ' Setting flag to 1 blocks edit in every other instance, and sabt=0 marks the record as
        ' unsaved until sabt writes it back.
        objDbfunctions.FunQry("update sharcat set sabt='0',flag='1' ", ClsFunction.DataType.DataTable)
        set_sabt_edit()
        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Locks the fields when the stored row has sabt or flag true; with no row, or both false, it
    ''' unlocks them through set_sabt_edit.
    ''' </summary>
    Private Sub set_sabt()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM sharcat ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                SaveToolStripButton.Enabled = True
                EditToolStripButton.Enabled = False
                Textbox9.Enabled = False
                TextBox1.Enabled = False
                TextBox2.Enabled = False
                TextBox3.Enabled = False
                TextBox7.Enabled = False
                TextBox8.Enabled = False
                TextBoxX4.Enabled = False
                TextBoxX5.Enabled = False
                TextBoxX6.Enabled = False
                ButtonX3.Enabled = False
                ButtonX4.Enabled = False
                SaveToolStripButton.Enabled = False
                EditToolStripButton.Enabled = True
            Else
                set_sabt_edit()
            End If

        Else
            set_sabt_edit()
        End If
    End Sub
    ''' <summary>
    ''' Editable state: enables all fields and the picture buttons, enables Save and disables Edit,
    ''' the condition FormClosing checks.
    ''' </summary>
    Private Sub set_sabt_edit()
        SaveToolStripButton.Enabled = True
        EditToolStripButton.Enabled = False
        Textbox9.Enabled = True
        TextBox1.Enabled = True
        TextBox2.Enabled = True
        TextBox3.Enabled = True
        TextBox7.Enabled = True
        TextBox8.Enabled = True
        TextBoxX4.Enabled = True
        TextBoxX5.Enabled = True
        TextBoxX6.Enabled = True
        ButtonX3.Enabled = True
        ButtonX4.Enabled = True
    End Sub
    ''' <summary>
    ''' Lets the user pick a bmp, jpg, gif or jpeg file and shows it in PictureBox1; the bytes are
    ''' stored only when sabt runs.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click

        Try
            OpenFileDialog1.FileName = ""
        Catch ex As Exception

        End Try
        With OpenFileDialog1
            .Filter = "Picture Files(*.bmp,*.jpg,*.gif,*.jpeg)| *.bmp;*.jpg;*.gif;*.jpeg "
            .FilterIndex = 1
        End With

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim info As New FileInfo(OpenFileDialog1.FileName)

            ' The limit is 1024 * 400 = 409600 bytes; a 500 KB file triggers a Yes/No prompt, and
            ' No leaves the current picture in place.
            If info.Length > 1024 * 400 Then
                If Pmsgbox.ShowMessage(1, "حجم تصویر فوق بیشتر از 400 کیلوبایت است.آیا می خواهید ادامه دهید؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            Else
            End If
            With PictureBox1
                .Image = Image.FromFile(OpenFileDialog1.FileName)
                .BorderStyle = BorderStyle.Fixed3D
            End With

        Else

        End If
    End Sub


    ''' <summary>
    ''' Clearing the picture means the next save sends an empty byte array, because Image.Save fails
    ''' on Nothing.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        PictureBox1.Image = Nothing


    End Sub

    ''' <summary>
    ''' Form-level shortcuts: F4 saves, F8 starts editing and F10 is marked handled, so the default
    ''' F10 menu action is suppressed.
    ''' </summary>
    Private Sub A_Frm_moshakhasat_shercat_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F8 Then edit()
    End Sub

    Private Sub TextboxX_chekadAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Textbox9.TextChanged
        ' Any value below 1 clears the box at once, for example "0", "-" or text with no leading
        ' digit, while "5" is kept.
        If Val(Textbox9.Text) < 1 Then
            Textbox9.Clear()
        Else

        End If
    End Sub

    ''' <summary>
    ''' Shares the edit path with the F8 shortcut.
    ''' </summary>
    Private Sub EditToolStripButton_Click(sender As Object, e As EventArgs) Handles EditToolStripButton.Click
        edit()

    End Sub
End Class
