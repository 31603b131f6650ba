' Edits the company details kept in the sharcat table through five text boxes. When shown, the
' form fills them from the first row; sabt writes them back and del blanks them. Both run an
' UPDATE with no WHERE clause, so they change every row of sharcat, and both ask a Yes/No question
' before changing anything. Saving and clearing start from toolbar buttons or from F4 and F5.
' Enter and the arrow keys move focus down and up through TextBox1 to TextBox5.
Option Compare Text
Public Class Form_moshakhasat_shercat
    ''' <summary>
    ''' One handler serves both ToolStripButton2 and Button1, so either control closes the form.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, Button1.Click
        Me.Close()
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox2.Focus()
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If (e.KeyCode = Keys.Up) Then TextBox1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox3.Focus()
    End Sub


    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If (e.KeyCode = Keys.Up) Then TextBox2.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox4.Focus()
    End Sub


    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If (e.KeyCode = Keys.Up) Then TextBox3.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox5.Focus()
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If (e.KeyCode = Keys.Up) Then TextBox4.Focus()
        ' Down or Enter on the last field sends focus to the navigator and selects its save
        ' button. Any other key leaves focus where it is.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        Else : Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Runs only when the user answers Yes. It writes the trimmed text of all five boxes, as
    ''' parameters, into every sharcat row.
    ''' </summary>
    Private Sub sabt()
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = ClsFunction.setcon
            cmd.CommandText = " update sharcat set name=@name,astan=@astan,address=@address,tel=@tel,fax=@fax"
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@name", Trim(TextBox1.Text) & "")
            cmd.Parameters.AddWithValue("@astan", Trim(TextBox2.Text))
            cmd.Parameters.AddWithValue("@address", Trim(TextBox3.Text))
            cmd.Parameters.AddWithValue("@tel", Trim(TextBox4.Text))
            cmd.Parameters.AddWithValue("@fax", Trim(TextBox5.Text))
            cmd.ExecuteNonQuery()
            ' Reads the name back from the table and shows it in the main form's toolbar box, so
            ' that form reflects the saved value without reloading.
            My.Forms.Form_Main_mali_a1.ToolStripTextBox4.Text = Trim((objDbfunctions.FunQry("select name from sharcat ", ClsFunction.DataType.string)).ToString())
        End If
    End Sub
    ''' <summary>
    ''' Loads sharcat into a DataSet and copies only the first row into the text boxes. If the table
    ''' is empty, the boxes stay as they are.
    ''' </summary>
    Private Sub Form3_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim dacaddress As New SqlClient.SqlDataAdapter
        Dim dstaddress As New DataSet
        dacaddress.SelectCommand = New SqlClient.SqlCommand
        dacaddress.SelectCommand.Connection = ClsFunction.setcon
        dacaddress.SelectCommand.CommandText = "SELECT * FROM sharcat  "
        dacaddress.SelectCommand.CommandType = CommandType.Text
        dacaddress.Fill(dstaddress, "sharcat")
        If dstaddress.Tables("sharcat").Rows.Count > 0 Then
            ' Columns are read by position, so the first five columns of sharcat must be in the
            ' order that TextBox1 to TextBox5 expect. RTrim removes trailing spaces from each
            ' value.
            Me.TextBox1.Text = RTrim(dstaddress.Tables("sharcat").Rows(0).Item(0).ToString())
            Me.TextBox2.Text = RTrim(dstaddress.Tables("sharcat").Rows(0).Item(1).ToString())
            Me.TextBox3.Text = RTrim(dstaddress.Tables("sharcat").Rows(0).Item(2).ToString())
            Me.TextBox4.Text = RTrim(dstaddress.Tables("sharcat").Rows(0).Item(3).ToString())
            Me.TextBox5.Text = RTrim(dstaddress.Tables("sharcat").Rows(0).Item(4).ToString())
        End If
        dstaddress = Nothing
        Me.TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Clears the company record only when the sal_mali table has no rows. If any row exists, an
    ''' error message is shown and nothing changes.
    ''' </summary>
    Private Sub del()
        Dim dacKol As New SqlClient.SqlDataAdapter
        Dim dstKol As New DataSet
        dacKol.SelectCommand = New SqlClient.SqlCommand
        dacKol.SelectCommand.Connection = ClsFunction.setcon
        dacKol.SelectCommand.CommandText = "SELECT * from sal_mali  "
        dacKol.SelectCommand.CommandType = CommandType.Text
        dacKol.Fill(dstKol, "sal_mali")

        If dstKol.Tables("sal_mali").Rows.Count = 0 Then
            If Pmsgbox.ShowMessage(1, "آیا می خواهید مورد انتخاب شده حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon
                cmd.CommandText = " update sharcat set name=@name,astan=@astan,address=@address,tel=@tel,fax=@fax"
                cmd.CommandType = CommandType.Text
                ' The fields are emptied with an UPDATE of empty strings rather than by deleting
                ' the row. The row stays in the table for the next save.
                cmd.Parameters.AddWithValue("@name", "")
                cmd.Parameters.AddWithValue("@astan", "")
                cmd.Parameters.AddWithValue("@address", "")
                cmd.Parameters.AddWithValue("@tel", "")
                cmd.Parameters.AddWithValue("@fax", "")
                cmd.ExecuteNonQuery()
                Me.TextBox1.Text = "" : Me.TextBox2.Text = "" : Me.TextBox3.Text = "" : Me.TextBox4.Text = "" : Me.TextBox5.Text = ""
                ' The picture is cleared only on screen; neither sabt nor del writes it to the
                ' table.
                Me.PictureBox1.Image = Nothing
            End If
        Else
            Pmsgbox.ShowMessage(1, "برای شرکت فوق سال مالی ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
    ''' <summary>
    ''' F5 and F4 are checked on key release for the listed controls. Both go through the same
    ''' confirmation prompts as the toolbar buttons.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp, Button1.KeyUp, TextBox1.KeyUp, BindingNavigator1.KeyUp, TextBox2.KeyUp, TextBox5.KeyUp, TextBox4.KeyUp
        If e.KeyCode = Keys.F5 Then Call del()
        If e.KeyCode = Keys.F4 Then Call sabt()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        Call sabt()
    End Sub

  
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Call del()
    End Sub

    ''' <summary>
    ''' Whenever TextBox1 gains focus, focus passes straight on to TextBox2. This includes the Focus
    ''' call made at the end of loading.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        Me.ActiveControl = TextBox2
    End Sub
End Class
