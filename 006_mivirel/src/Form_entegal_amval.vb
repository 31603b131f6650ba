' Windows form for viewing and editing numbered records stored in entagal_amval1, with detail rows
' in entagal_amval2 and totals read from entagal_amval_show, all through the shared connection
' Form_voroda.con. The Id in TextBox1 drives everything: each change runs TextBox1_TextChanged,
' which releases the record held so far (its Id kept in TextBox22), then loads the new one and
' sets its falag to 1, so opening it again while falag is 1 is refused. TextBox10 mirrors the sabt
' column, and while it is 0 and the grid has rows, ne and the previous/next buttons refuse to
' leave the record. Every query puts shartsalmalideh in front of its own condition; the Shown
' handler sets it.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Imports System.Globalization
Partial Public Class Form_entegal_amval
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' TextBox5 and TextBox4 receive the sums of tadad and mablag_k from entagal_amval_show when a
    ''' record opens.
    ''' </summary>
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Date field in ####/##/## layout; it is reset to the trimmed Form_main.data1 whenever the
    ''' form is cleared.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Id of the shown record; every change to its text runs TextBox1_TextChanged, which releases
    ''' the old record and loads the new one.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds 1 when the record's sabt column is True and 0 otherwise; the leave guards in ne and
    ''' the navigation buttons read it with Val.
    ''' </summary>
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Id of the record this form has marked with falag 1, or empty when none; it is compared with
    ''' TextBox1 to decide whether a release is due.
    ''' </summary>
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents تعریفحسابToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox

    Dim con As SqlConnection
    ''' <summary>
    ''' SQL fragment placed before each query's own condition; it is either empty or ends with
    ''' "and", so the text after it must be a complete condition.
    ''' </summary>
    Dim shartsalmalideh As String
    ''' <summary>
    ''' j and k are set back to -1 every time the form is cleared.
    ''' </summary>
    Dim j As Integer
    Dim k As Integer


    ''' <summary>
    ''' Returns one more than the largest Id within the fiscal filter, or 1 when no row matches and
    ''' max gives NULL; with a highest Id of 41 it returns 42, the next number a new record takes.
    ''' The trailing 1=1 keeps the WHERE valid when shartsalmalideh is empty.
    ''' </summary>
    Private Function max_Id() As Integer
        Dim da2 As New SqlClient.SqlDataAdapter
        Dim ds2 As New DataSet
        da2.SelectCommand = New SqlClient.SqlCommand
        da2.SelectCommand.Connection = Form_voroda.con
        da2.SelectCommand.CommandText = "SELECT max(Id) as [max] FROM entagal_amval1   where " & shartsalmalideh & " 1=1 "
        da2.SelectCommand.CommandType = CommandType.Text
        da2.Fill(ds2, "vahed_kala")
        If Not (IsDBNull(ds2.Tables("vahed_kala").Rows(0)(0))) Then
            max_Id = ds2.Tables("vahed_kala").Rows(0)(0) + 1
        Else : max_Id = 1
        End If
        ds2 = Nothing
    End Function

    ''' <summary>
    ''' Clears the form for a new record only when leaving is allowed: the record is registered
    ''' (TextBox10 nonzero), no Id is entered, or the grid is empty. Otherwise it shows a message
    ''' that the form number is not registered and changes nothing.
    ''' </summary>
    Private Sub ne()

        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox2.Enabled = True



            ' Clearing TextBox1 fires TextBox1_TextChanged, which releases the record held in
            ' TextBox22 and resets the fields before the rest of this method runs.
            TextBox1.Clear()
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox6.Clear()
            TextBox8.Clear()
            TextBox11.Clear()

            TextBox2.Text = RTrim(Form_main.data1)
            Me.ActiveControl = TextBox2
            j = -1
            k = -1
            TextBox10.Text = ""
            TextBox10.Text = "0"
            ' Unbinding removes the previous record's rows from the grid.
            DataGridView1.DataSource = Nothing
            TextBox2.SelectAll()
        Else
            Call Pmsgbox.ShowMessage( _
            1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, _
            MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, _
             MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub
    Private Sub Form23_entagal_amval1_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try

        Catch ex As Exception

        End Try



        Dim style As New DataGridViewCellStyle()
        style.Alignment = DataGridViewContentAlignment.BottomRight
        Dim alternatingCellStyle As New DataGridViewCellStyle()
        alternatingCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = alternatingCellStyle
        Dim style1 As New DataGridViewCellStyle()
        style1.Format = "c"
        style1.Alignment = DataGridViewContentAlignment.MiddleRight

        ' An empty or -1 Id means no record is loaded yet, so the form starts in new-record state.
        If Trim(TextBox1.Text) = "" Or Trim(TextBox1.Text) = "-1" Then

            ne()

        End If

        ' With NoeMali 3 every query is limited to the fiscal years whose code_dy matches
        ' Classfrm.code_dy; the trailing "and" joins the condition that follows it.
        shartsalmalideh = ""
        If Fensaro.set_narmafzar.NoeMali = 3 Then
            shartsalmalideh = "  salmali in(select code from  sal_mali where  code_dy='" & Classfrm.code_dy & "') and  "
        Else

        End If

        Me.TextBox3.BackColor = Color.White
        Me.TextBox7.BackColor = Color.White

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Try


        Catch ex As Exception

        End Try
        ' Release step, run when the new Id differs from the one this form holds: it clears falag
        ' on the old record, deletes its detail rows whose CodeKTahvilgirande is 0, then deletes
        ' the header only if no detail rows remain for that Id. When TextBox22 is empty, Val gives
        ' 0 and the statements target Id 0.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Dim cmd_delete_temp0 As New SqlClient.SqlCommand
            cmd_delete_temp0.Connection = Form_voroda.con
            cmd_delete_temp0.CommandText = " update entagal_amval1 set falag='0' where  " & shartsalmalideh & "  Id='" & Val(TextBox22.Text) & "' "
            cmd_delete_temp0.CommandType = CommandType.Text
            cmd_delete_temp0.ExecuteNonQuery()

            Dim cmd_delete_temp As New SqlClient.SqlCommand
            cmd_delete_temp.Connection = Form_voroda.con
            cmd_delete_temp.CommandText = " delete from  entagal_amval2  where    " & shartsalmalideh & " Id=" & Val(TextBox22.Text) & " and  (CodeKTahvilgirande=0) "
            cmd_delete_temp.CommandType = CommandType.Text
            cmd_delete_temp.ExecuteNonQuery()


            objDbfunctions.FunQry(" delete from  entagal_amval1  where  " & shartsalmalideh & "  Id=" & Val(TextBox22.Text) & " and  Id not in(select Id from  entagal_amval2  where   " & shartsalmalideh & "  Id=" & Val(TextBox22.Text) & "  ) ", ClsFunction.DataType.DataTable)

            ' Cleared so the same old record is not released again on the next change.
            TextBox22.Clear()
        End If

        Dim da1 As New SqlClient.SqlDataAdapter
        Dim ds1 As New DataSet
        da1.SelectCommand = New SqlClient.SqlCommand
        da1.SelectCommand.Connection = Form_voroda.con
        ' Load step: reads the lock flag and the registered flag for the new Id, passed as a
        ' parameter.
        da1.SelectCommand.CommandText = "SELECT falag ,sabt FROM  entagal_amval1  where    " & shartsalmalideh & "  Id=@Id "
        da1.SelectCommand.Parameters.AddWithValue("@Id", TextBox1.Text)
        da1.SelectCommand.CommandType = CommandType.Text
        da1.Fill(ds1, "sanad_f")
        If ds1.Tables("sanad_f").Rows.Count > 0 Then
            ' A falag other than True means no one holds the record, so this form shows it, sets
            ' falag to 1 and keeps the Id in TextBox22 for the later release.
            If ds1.Tables("sanad_f").Rows(0)(0) <> True Then
                Call db_show()

                Dim cmd_delete_temp2 As New SqlClient.SqlCommand
                cmd_delete_temp2.Connection = Form_voroda.con
                cmd_delete_temp2.CommandText = " update entagal_amval1 set falag='1' where    " & shartsalmalideh & "  Id=@Id "
                cmd_delete_temp2.Parameters.AddWithValue("@Id", Me.TextBox1.Text)
                cmd_delete_temp2.CommandType = CommandType.Text
                cmd_delete_temp2.ExecuteNonQuery()
                TextBox22.Text = Trim(TextBox1.Text)

                ' The adapter is reused; @Id already exists from the first query, so only its
                ' value is set rather than adding a second @Id.
                da1.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  entagal_amval_show where    " & shartsalmalideh & "  Id=@Id "
                da1.SelectCommand.Parameters("@Id").Value = TextBox1.Text
                da1.SelectCommand.CommandType = CommandType.Text

                da1.Fill(ds1, "factor_kh921")
                ' SUM over no rows still returns one row of NULLs, whose ToString is empty, so the
                ' totals boxes are left blank for a record without lines.
                If ds1.Tables("factor_kh921").Rows.Count > 0 Then
                    TextBox5.Text = Trim(ds1.Tables("factor_kh921").Rows(0)(0).ToString)
                    TextBox4.Text = Trim(ds1.Tables("factor_kh921").Rows(0)(1).ToString)
                End If
                ' sabt True puts 1 in TextBox10, which lets ne and the navigation buttons leave
                ' the record even when the grid has rows.
                If ds1.Tables("sanad_f").Rows(0)(1) = True Then
                    TextBox10.Text = 1
                Else : TextBox10.Text = 0
                End If
            Else


                ' falag is already True, so the message says the code is open by another user; the
                ' fields are reset, TextBox22 is not set to this Id so no release targets it, and
                ' focus returns to TextBox1 with the caret at the end.
                Call Pmsgbox.ShowMessage( _
                1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, _
                MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                 MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                TextBox2.Enabled = True
                TextBox2.Clear()
                TextBox3.Clear()
                TextBox4.Clear()
                TextBox5.Clear()
                TextBox6.Clear()
                TextBox8.Clear()
                TextBox11.Clear()

                TextBox2.Text = RTrim(Form_main.data1)
                j = -1
                k = -1
                TextBox10.Text = "0"
                DataGridView1.DataSource = Nothing
                Me.ActiveControl = TextBox1
                TextBox1.SelectionStart = Len(TextBox1.Text)
            End If
        Else

            ' No header with this Id exists, so the form resets to a blank new record while
            ' keeping the typed Id.
            TextBox2.Enabled = True
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox6.Clear()
            TextBox8.Clear()
            TextBox11.Clear()

            TextBox2.Text = RTrim(Form_main.data1)
            j = -1
            k = -1
            TextBox10.Text = "0"
            DataGridView1.DataSource = Nothing

        End If

        ' Rejects numbers more than one past the current maximum: with a highest Id of 41, max_Id
        ' returns 42, so 42 is accepted as a new record and 43 is cleared after the message. Empty
        ' text and "1" skip the check.
        If Trim(TextBox1.Text) <> "" And Trim(TextBox1.Text) <> "1" Then
            If Val(TextBox1.Text) > max_Id() Then

                Call Pmsgbox.ShowMessage( _
                1, "شماره وارده بزرگتر از ماکزیمم شماره های قبلی می باشد", "خطا ", MessageBoxButtons.OK, _
                MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                 MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                ' Clearing the text runs this handler again with an empty Id.
                TextBox1.Text = ""


            End If

        End If

        ' Id 0 is not kept; clearing runs the handler again with empty text.
        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If

    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        ' When the whole number is selected, a digit key clears it so the typed digits replace it.
        If Trim(TextBox1.SelectedText) = Trim(TextBox1.Text) And ((e.KeyCode >= Keys.D0 And e.KeyCode <= Keys.D9) Or (e.KeyCode >= Keys.NumPad0 And e.KeyCode <= Keys.NumPad9)) Then
            TextBox1.Clear()
        End If

        ' Enter moves on to the date box only once an Id is typed, selecting its text so it can be
        ' overwritten.
        If e.KeyCode = Keys.Enter And Trim(TextBox1.Text) <> "" Then
            Me.ActiveControl = TextBox2
            TextBox2.SelectAll()
        End If

    End Sub

    ''' <summary>
    ''' Shared by TextBox1, TextBox6 and TextBox8: any character that is not numeric, other than
    ''' backspace (Chr(8)), is replaced by Chr(0) so the box ignores it.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox6.KeyPress, TextBox8.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = Chr(8) Then
            e.KeyChar = Chr(0)
        End If
    End Sub


    ''' <summary>
    ''' Moves to the previous record under the same leave guard as ne. With no Id entered it takes
    ''' the largest Id below max_Id(), the highest existing Id (41 when max_Id is 42); otherwise the
    ''' largest Id below the current one. Setting TextBox1.Text lets TextBox1_TextChanged release
    ''' the old record and lock the new one.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            Dim da1 As New SqlClient.SqlDataAdapter
            Dim ds1 As New DataSet
            da1.SelectCommand = New SqlClient.SqlCommand
            da1.SelectCommand.Connection = Form_voroda.con
            If Trim(TextBox1.Text) = "" Then
                da1.SelectCommand.CommandText = "SELECT max(Id) FROM  entagal_amval1  where  " & shartsalmalideh & "  Id < '" & max_Id() & "' "
            Else
                da1.SelectCommand.CommandText = "SELECT max(Id) FROM  entagal_amval1  where  " & shartsalmalideh & "   Id < @Id "
                da1.SelectCommand.Parameters.AddWithValue("@Id", TextBox1.Text)
            End If

            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(ds1, "factor_b_kharid1")

            ' max over no rows is NULL, so at the first record the Id stays unchanged.
            If Not IsDBNull(ds1.Tables("factor_b_kharid1").Rows(0)(0)) Then
                TextBox1.Text = ds1.Tables("factor_b_kharid1").Rows(0)(0)
            End If
            ds1 = Nothing
        Else

            Call Pmsgbox.ShowMessage( _
            1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, _
            MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, _
             MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
    End Sub
    ''' <summary>
    ''' Moves to the next record, the smallest Id above the current one, loaded through
    ''' TextBox1_TextChanged like the previous button and under the same leave guard; at the last
    ''' record min returns NULL and nothing changes.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

            Dim da1 As New SqlClient.SqlDataAdapter
            Dim ds1 As New DataSet
            da1.SelectCommand = New SqlClient.SqlCommand
            da1.SelectCommand.Connection = Form_voroda.con

            da1.SelectCommand.CommandText = "SELECT min(Id)  FROM  entagal_amval1  where   " & shartsalmalideh & "  Id > @Id "
            da1.SelectCommand.Parameters.AddWithValue("@Id", TextBox1.Text)

            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(ds1, "factor_b_kharid1")

            If Not IsDBNull(ds1.Tables("factor_b_kharid1").Rows(0)(0)) Then
                TextBox1.Text = ds1.Tables("factor_b_kharid1").Rows(0)(0)
            End If
            ds1 = Nothing
        Else

            Call Pmsgbox.ShowMessage( _
            1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, _
            MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, _
             MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
    End Sub

    ''' <summary>
    ''' Reformats on every change: slashes are stripped, the digits read with Val and laid out as
    ''' ####/##/##, so 12345678 becomes 1234/56/78. The reassignment raises this event once more,
    ''' which yields the same text and stops there; the caret is then moved to the end so typing
    ''' continues after the last digit.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub

    ''' <summary>
    ''' Converts a Persian date in the 10-character yyyy/mm/dd layout to a Gregorian string in the
    ''' current culture's short date format. Year, month and day are read from positions 0, 5 and 8,
    ''' so the separators are not checked. Non-numeric input, any other length, or an invalid date
    ''' returns 0, which the String return type turns into "0".
    ''' </summary>
    Public Function ShamsiToMiladi(ByVal ShamsiDate As String) As String
        If Not (IsNumeric(ShamsiDate.Replace("/", ""))) Then
            Return 0
        End If
        Try
            If Not (ShamsiDate.Length = 10) Then
                Return 0
            End If
            Dim pc As System.Globalization.PersianCalendar = New System.Globalization.PersianCalendar()
            Dim dt As System.DateTime = pc.ToDateTime(CInt(ShamsiDate.Substring(0, 4)), CInt(ShamsiDate.Substring(5, 2)), CInt(ShamsiDate.Substring(8, 2)), 0, 0, 0, 0, PersianCalendar.PersianEra)
            Return dt.ToShortDateString()
        Catch ex As Exception
            Return 0
        End Try

    End Function
End Class
