' Form for entering and editing a document whose header rows live in daryaft1 and whose line rows
' live in daryaft2, with every query filtered by codesalmali. ne1 resets the fields for a new
' entry and pulls defaults from pish_farz and from whichever of Form_factor_forosh_a or
' Form_factor_b_kharid_A is visible; the New button, the Shown event and FormClosing all go
' through it. ne1 and FormClosing share one guard built from TextBox10, TextBox1 and TextBox4, and
' both refuse to move on while TextBox1 and TextBox4 are filled but TextBox10 is empty. Amount
' boxes are reformatted with thousands separators on every change, and key filters keep the code
' boxes numeric. Pressing Enter in TextBox1 moves focus to TextBox2 and then calls sabt1.
Partial Public Class Form_daryaft_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CopyToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator

    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GroupPanel2 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents ButtonX2 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner

    ''' <summary>
    ''' Returns the next code_d for the current codesalmali: the largest existing value plus one, or
    ''' 1 when no row matches and MAX yields NULL. For example, stored codes 1 to 7 give 8.
    ''' </summary>
    Private Function max_code() As Integer
        Dim max As Integer
        Dim sqldap As New SqlClient.SqlDataAdapter
        Dim dst As New DataSet
        sqldap.SelectCommand = New SqlClient.SqlCommand
        sqldap.SelectCommand.Connection = Form_voroda.con
        sqldap.SelectCommand.CommandText = "SELECT max(code_d) as [max] FROM  daryaft1  where salmali=@salmali"
        sqldap.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        sqldap.SelectCommand.CommandType = CommandType.Text
        ' The DataSet table is named factor_forosh1 only as a local label; the rows come from
        ' daryaft1.
        sqldap.Fill(dst, "factor_forosh1")
        ' An aggregate without GROUP BY returns one row even when nothing matches, so Rows(0)
        ' exists and only its value can be NULL.
        If Not IsDBNull(dst.Tables("factor_forosh1").Rows(0).Item(0)) Then
            max = dst.Tables("factor_forosh1").Rows(0).Item(0) + 1
        Else
            max = 1
        End If
        dst = Nothing
        Return max
    End Function
    ''' <summary>
    ''' Resets the form for a new entry, but only when the current entry counts as settled.
    ''' Otherwise it just reports the TextBox1 number as not registered. Any exception, including a
    ''' failed query, is shown in an error box instead of reaching the caller.
    ''' </summary>
    Private Sub ne1()
        Try
            ' For example, TextBox1 = "12", TextBox4 = "5,000" and an empty TextBox10 make all
            ' three tests false, so the Else branch reports form 12 as not registered.
            If Trim(Me.TextBox10.Text) <> "" Or Trim(Me.TextBox1.Text) = "" Or Trim(Me.TextBox4.Text) = "" Then
                ' TriState.True is -1, which converts to Boolean True, so this only enables
                ' TextBox2.
                Me.TextBox2.Enabled = TriState.True

                Dim sqldap As New SqlClient.SqlDataAdapter
                Dim dst As New DataSet
                sqldap.SelectCommand = New SqlClient.SqlCommand
                sqldap.SelectCommand.Connection = Form_voroda.con
                ' The pish_farz row with code1 = 101 supplies code2 for TextBox8, and 101 itself
                ' is written into TextBox11.
                sqldap.SelectCommand.CommandText = "SELECT code2  FROM  pish_farz  where code1=101 and salmali=@salmali"
                sqldap.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                sqldap.SelectCommand.CommandType = CommandType.Text
                sqldap.Fill(dst, "pish_farz")
                Me.TextBox11.Text = "101"
                ' If pish_farz has no row for 101 in this fiscal year, Rows(0) throws, the Catch
                ' below reports it, and every field after this line keeps its old value.
                Me.TextBox8.Text = Trim(dst.Tables("pish_farz").Rows(0).Item(0))
                dst = Nothing

                ' TextBox2 is first seeded from Form_main.data1 and is overwritten further down if
                ' a factor form is visible.
                Me.TextBox2.Text = RTrim(Form_main.data1)
                '//////////////////////////////////
                Me.ActiveControl = Me.TextBox2
                Me.TextBox2.SelectionStart = Len(Me.TextBox2.Text)

                '///////////////
                If Form_factor_forosh_a.Visible = True Then
                    Me.TextBox9.Text = Form_factor_forosh_a.TextBox6.Text
                    Me.TextBox7.Text = Form_factor_forosh_a.TextBox7.Text
                ElseIf Form_factor_b_kharid_A.Visible = True Then
                    Me.TextBox9.Text = Form_factor_b_kharid_A.TextBox6.Text
                    Me.TextBox7.Text = Form_factor_b_kharid_A.TextBox7.Text
                Else
                    Me.TextBox9.Text = "105"
                    Me.TextBox7.Clear()
                End If

                Me.TextBox1.Clear()
                Me.TextBox12.Clear()
                Me.TextBox13.Clear()
                Me.TextBox5.Clear()
                Me.TextBox4.Clear()
                Me.TextBox10.Clear()
                Me.TextBox21.Clear()
                ' DataGridView1 is unbound so that no rows from the previous entry remain, and k
                ' and j go back to -1 along with it.
                Me.DataGridView1.DataSource = Nothing
                Me.k = -1
                Me.j = -1
                ' These two checks are independent, so when both forms are visible the
                ' Form_factor_b_kharid_A value wins, whereas the TextBox9/TextBox7 block above
                ' prefers Form_factor_forosh_a.
                If Form_factor_forosh_a.Visible = True Then
                    Me.TextBox2.Text = Form_factor_forosh_a.TextBox2.Text
                End If
                If Form_factor_b_kharid_A.Visible = True Then
                    Me.TextBox2.Text = Form_factor_b_kharid_A.TextBox2.Text
                End If
                '///////////////
                Me.TextBox2.SelectAll()

            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne1()
    End Sub

    ''' <summary>
    ''' Uses the same guard as ne1. An unsettled entry shows the message and cancels the close;
    ''' otherwise ne1 runs and, since the guard has just passed, takes its reset branch.
    ''' </summary>
    Private Sub Form_daryaft_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Trim(Me.TextBox10.Text) <> "" Or Trim(Me.TextBox1.Text) = "" Or Trim(Me.TextBox4.Text) = "" Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Return
        End If

        Call ne1()
    End Sub

    ''' <summary>
    ''' Styles the grid rows and starts a new entry when no document number is present.
    ''' </summary>
    Private Sub Form26daryaft_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
        Catch ex As Exception

        End Try
        Dim DGVDataBanking As New DataGridViewCellStyle()
        DGVDataBanking.Alignment = DataGridViewContentAlignment.BottomRight

        ' Background color for odd-numbered rows:
        Dim OddRowBackColor As New DataGridViewCellStyle()
        OddRowBackColor.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = OddRowBackColor

        Dim Cellformat As New DataGridViewCellStyle()
        Cellformat.Format = "c"
        Cellformat.Alignment = DataGridViewContentAlignment.MiddleRight


        ' A value of -1 counts the same as a blank TextBox1.
        If Trim(Me.TextBox1.Text) = "" Or Trim(Me.TextBox1.Text) = "-1" Then
            ne1()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the daryaft2 rows of the document in TextBox1 whose mab_chek is '0' or NULL, keeping
    ''' the others. It then deletes the daryaft1 header only when TextBox12 and TextBox4 both read
    ''' as 0. Val turns a blank or non-numeric TextBox1 into 0, so the statements then target code_d
    ''' = 0.
    ''' </summary>
    Private Sub del_k()
        Dim k As New SqlClient.SqlCommand
        k.Connection = Form_voroda.con
        k.CommandText = " delete from  daryaft2  where code_d=" & Val(Me.TextBox1.Text) & " and ( mab_chek='0' or mab_chek is null)and salmali=@salmali"
        k.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        k.CommandType = CommandType.Text
        k.ExecuteNonQuery()
        ' Val stops at the first comma, so a formatted "5,000" reads as 5. That still passes the
        ' zero test correctly, because only an empty or zero box reads as 0.
        If Val(Me.TextBox12.Text) = 0 And Val(Me.TextBox4.Text) = 0 Then
            ' The command object is reused, so the @salmali parameter added for the first
            ' statement stays attached and binds here as well.
            k.CommandText = " delete from  daryaft1 where code_d=" & Val(Me.TextBox1.Text) & " and  salmali=@salmali"
            k.CommandType = CommandType.Text
            k.ExecuteNonQuery()
        End If
    End Sub

    ''' <summary>
    ''' ButtonX2, ButtonX3 and ButtonX1 each show one text box only while the pointer is over them:
    ''' TextBox17, TextBox14 and TextBox18 respectively.
    ''' </summary>
    Private Sub Button6_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.MouseEnter
        Me.TextBox17.Visible = True
    End Sub

    Private Sub Button6_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.MouseLeave
        Me.TextBox17.Visible = False

    End Sub

    Private Sub Button7_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.MouseEnter
        Me.TextBox14.Visible = True
    End Sub

    Private Sub Button7_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.MouseLeave
        Me.TextBox14.Visible = False
    End Sub

    Private Sub Button10_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.MouseEnter
        Me.TextBox18.Visible = True
    End Sub

    Private Sub Button10_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.MouseLeave
        Me.TextBox18.Visible = False
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        ' Commas are stripped and the text is formatted again, so 1234567 shows as "1,234,567". A
        ' zero value shows as an empty box, and a fraction is rounded away.
        Me.TextBox4.Text = Format(Val(Replace(Me.TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        ' Rewriting Text moves the caret to the start, so it is put back at the end. Writing Text
        ' here can raise TextChanged again, but the formatted string formats to itself, so the
        ' repeat changes nothing further.
        Me.TextBox4.SelectionStart = Len(Me.TextBox4.Text)
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Same reformatting as TextBox4, including an empty box for zero.
        Me.TextBox5.Text = Format(Val(Replace(Me.TextBox5.Text, ",", "")), "###,###,###,###,###,###")
        Me.TextBox5.SelectionStart = Len(Me.TextBox5.Text)
    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        ' Unlike the other amount boxes, TextBox12 is left as typed while it holds a ".", so a
        ' fraction can be typed in.
        If InStr(Me.TextBox12.Text, ".") > 0 Then Exit Sub
        Me.TextBox12.Text = Format(Val(Replace(Me.TextBox12.Text, ",", "")), "###,###,###,###,###,###")
        Me.TextBox12.SelectionStart = Len(Me.TextBox12.Text)
    End Sub

    ''' <summary>
    ''' When the whole text is selected and a digit is typed, the box is cleared first so that the
    ''' digit starts a new number. Every other character except Backspace is then replaced so that
    ''' the box does not insert it.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Trim(Me.TextBox1.SelectedText) = Trim(Me.TextBox1.Text) And IsNumeric(e.KeyChar) Then
            Me.TextBox1.Clear()
        End If


        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = ChrW(Keys.Back) Then e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Shared filter that lets only digits and Backspace into TextBox7, TextBox9, TextBox8,
    ''' TextBox11 and TextBox21.
    ''' </summary>
    Private Sub TextBox1_KeyPress_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress, TextBox9.KeyPress, TextBox8.KeyPress, TextBox11.KeyPress, TextBox21.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = ChrW(Keys.Back) Then e.KeyChar = ""
    End Sub

    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        ' TextBox12 also accepts "." and ",", which matches its TextChanged handler leaving
        ' decimal input unformatted.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = "." And Not e.KeyChar = ChrW(Keys.Back) And Not e.KeyChar = "," Then e.KeyChar = ""
    End Sub
    ''' <summary>
    ''' Focus moves to TextBox2 before sabt1 runs, so sabt1 sees TextBox2 as the active control.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.TextBox2
            Call sabt1()
        End If
    End Sub


End Class
