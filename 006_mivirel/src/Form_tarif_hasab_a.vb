' Maintains general accounts and their sub-accounts for the current fiscal year in a Windows form,
' storing them in SQL Server through the shared connection on Form_voroda. A sub-account is keyed
' by its general code plus a sequential sub code. Every shown statement except max_moein's goes
' through hasab_qry, which reads its code parameter from TextBox1 or TextBox14, so those boxes
' must hold the right value before a call. ne1 and ne2 reset the two entry cards and reload their
' grids, and the save and delete routines call them afterwards so the lists and the proposed next
' sub code stay current. KeyDown handlers chain the fields so Enter or Down moves forward and Up
' moves back, while KeyPress and TextChanged handlers restrict and format numeric input.
Option Explicit On
Imports DevComponents.DotNetBar
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports Fensaro
Partial Public Class Form_tarif_hasab_a
    Inherits System.Windows.Forms.Form

    Dim con As SqlConnection
    Dim load_row As Integer

    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton

    Private Sub TextBox14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox14.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Moving on from the general code needs TextBox13 to hold text; otherwise an error box
            ' is shown and focus stays on TextBox14 with its text selected for retyping.
            If Trim(TextBox13.Text) <> "" Then

                If Trim(Me.TextBox11.Text) = "" Then

                    ' Only a blank sub code is filled with the next free number; a code the user
                    ' already typed is kept, so returning here does not overwrite it.
                    Me.TextBox11.Text = max_moein()
                End If
                Me.ActiveControl = TextBox11
                Me.TextBox11.SelectAll()
            Else
                Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.ActiveControl = TextBox14
                Me.TextBox14.SelectAll()
            End If
        End If

        ' F1 clears the two text boxes of Form_list_hasab_kola and opens it modally, so this
        ' handler waits until that dialog closes.
        If e.KeyCode = Keys.F1 Then
            Form_list_hasab_kola.TextBox1.Clear()
            Form_list_hasab_kola.TextBox2.Clear()
            Form_list_hasab_kola.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Up goes back to TextBox14. Enter or Down goes on to TextBox4 only when the sub code is not
    ''' blank, so the chain cannot skip it.
    ''' </summary>
    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Up Then

            Me.ActiveControl = TextBox14
            Me.TextBox14.SelectAll()

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextBox11.Text) <> "" Then

                Me.ActiveControl = TextBox4
                Me.TextBox4.SelectAll()
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same required-field rule as the sub code: an empty TextBox4 shows the error and keeps focus
    ''' here instead of moving to TextBox6.
    ''' </summary>
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then

            Me.ActiveControl = TextBox11
            Me.TextBox11.SelectAll()

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextBox4.Text) <> "" Then

                Me.ActiveControl = TextBox6
                Me.TextBox6.SelectAll()
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        End If
    End Sub

    ''' <summary>
    ''' TextBox6, TextBox5 and TextBox8 are optional, so Enter or Down always advances along
    ''' TextBox6, TextBox5, TextBox8 and TextBox7, and Up walks the same path back.
    ''' </summary>
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox4
            Me.TextBox4.SelectAll()

        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            Me.ActiveControl = TextBox5
            Me.TextBox5.SelectAll()
        End If
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Up Then

            Me.ActiveControl = TextBox6
            Me.TextBox6.SelectAll()

        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            Me.ActiveControl = TextBox8
            Me.TextBox8.SelectAll()
        End If
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then

            Me.ActiveControl = TextBox5
            Me.TextBox5.SelectAll()

        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            Me.ActiveControl = TextBox7
            Me.TextBox7.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Handles the check box named RadioButton1; Up and Right both end with focus on ComboBox1,
    ''' while Enter or Down starts the second chain TextBox10, TextBox9, TextBox7.
    ''' </summary>
    Private Sub CheckBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButton1.KeyDown

        If e.KeyCode = Keys.Up Then
            TextBox2.Focus()
            Me.ActiveControl = ComboBox1

        End If
        If e.KeyCode = Keys.Right Then

            Me.ActiveControl = ComboBox1

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = TextBox10
            Me.TextBox10.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' TextBox12 sits between TextBox15 on Up and TextBox6 on Enter or Down, so from here the first
    ''' chain is rejoined at TextBox6.
    ''' </summary>
    Private Sub TextBox12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.Up Then

            Me.ActiveControl = TextBox15
            Me.TextBox15.SelectAll()

        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            Me.ActiveControl = TextBox6
            Me.TextBox6.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Up returns to the check box without SelectAll, since it has no text to select.
    ''' </summary>
    Private Sub TextBox10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        If e.KeyCode = Keys.Up Then

            Me.ActiveControl = RadioButton1


        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            Me.ActiveControl = TextBox9
            Me.TextBox9.SelectAll()
        End If
    End Sub

    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Up Then

            Me.ActiveControl = TextBox10
            Me.TextBox10.SelectAll()

        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            Me.ActiveControl = TextBox7
            Me.TextBox7.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' TextBox7 ends both chains; Enter or Down hands focus to BindingNavigator1 and selects its
    ''' save button.
    ''' </summary>
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Up Then

            Me.ActiveControl = TextBox8
            Me.TextBox8.SelectAll()

        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            Me.ActiveControl = BindingNavigator1
            Me.SaveToolStripButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Resets both cards: ne1 reloads the general list, then ne2 runs while TextBox14 still holds
    ''' its old value, and the clears after it leave the sub-account card empty.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs)
        load_row = 0
        Call ne1()
        Call ne2()
        TextBox14.Clear()
        TextBox19.Clear()
        TextBox20.Clear()
        TextBox17.Clear()
        TextBox18.Clear()

    End Sub
    ''' <summary>
    ''' The aggregate query always returns exactly one row, so Rows(0) exists; MAX is NULL when the
    ''' general code has no sub-accounts in this fiscal year, which yields 1.
    ''' </summary>
    Private Function max_moein() As Integer
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT max(code2) as [max] FROM hasab_moein where code1=@code1 and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code1", " " & TextBox14.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_moein55")
        ' Otherwise the result is the highest sub code plus one: existing codes 1, 2 and 5 give 6,
        ' so gaps are never reused.
        If IsDBNull(ds.Tables("hasab_moein55").Rows(0).Item(0)) = False Then
            max_moein = ds.Tables("hasab_moein55").Rows(0).Item(0) + 1
        Else
            max_moein = 1
        End If
        ds = Nothing
    End Function
    Private Sub ne2()
        ' Both TextBox13 and TextBox14 must hold text to prepare a new sub-account; TextBox11 then
        ' gets the next free code and db_show reloads, with focus on TextBox4.
        If TextBox13.Text <> "" And TextBox14.Text <> "" Then
            TextBox4.Clear()
            TextBox6.Clear()
            TextBox5.Clear()
            TextBox8.Clear()
            TextBox9.Clear()
            TextBox10.Clear()
            TextBox11.Text = max_moein()
            TextBox12.Clear()
            TextBox15.Clear()
            TextBox16.Clear()
            TextBox17.Clear()
            TextBox18.Clear()
            TextBox7.Clear()
            ComboBox1.Text = ""
            Me.RadioButton1.Checked = False
            Me.TextBox11.SelectAll()
            Call db_show()
            Me.TextBox4.Focus()


        Else
            ' Without a general code the card is emptied, TextBox11 included, and the
            ' general-account list is loaded so a code can be picked, with focus back on
            ' TextBox14.
            Me.ActiveControl = TextBox4
            TextBox4.Clear()
            TextBox6.Clear()
            TextBox5.Clear()
            TextBox8.Clear()
            TextBox9.Clear()
            TextBox10.Clear()
            TextBox11.Clear()
            TextBox12.Clear()
            TextBox15.Clear()
            TextBox16.Clear()
            TextBox17.Clear()
            TextBox18.Clear()
            TextBox7.Clear()
            ComboBox1.Text = ""
            Me.RadioButton1.Checked = False
            Call db2_show()
            Me.TextBox14.Focus()


        End If
        ' After either reload the grid's first row is unselected so nothing looks chosen until the
        ' user picks a row.
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            DataGridView2.Rows(0).Selected = False
        End If
    End Sub

    Private Sub TextBox14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox14.KeyPress

        ' Only digits and Backspace are accepted; any other key has its character blanked so it is
        ' not typed into the code.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub
    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress

        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub
    ''' <summary>
    ''' Amount boxes also accept "." and ","; the commas are stripped again and re-inserted by the
    ''' TextChanged handler below.
    ''' </summary>
    Private Sub TextBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> "." And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If

    End Sub
    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> "." And e.KeyChar <> vbBack And e.KeyChar <> "," Then
            e.KeyChar = ""
        End If

    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        ' Reformats the whole value on every change: typing 12345 becomes "12,345". The pattern
        ' has no decimal places, so "12." turns into "12" at once, and an empty box or 0 formats
        ' to an empty string.
        TextBox10.Text = Format(Val(Replace(TextBox10.Text, ",", "")), "###,###,###,###,###")
        ' Assigning Text moves the caret to the start, so it is put back at the end to let typing
        ' continue.
        Me.TextBox10.SelectionStart = Len(TextBox10.Text)
    End Sub
    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        TextBox9.Text = Format(Val(Replace(TextBox9.Text, ",", "")), "###,###,###,###,###")
        Me.TextBox9.SelectionStart = Len(TextBox9.Text)
    End Sub

    ' Runs one statement with the general code (@code), the sub code (@code2) and the fiscal year.
    Private Function hasab_qry(ByVal sql As String, Optional ByVal code2 As String = "", Optional ByVal name As String = "", Optional ByVal sharh As String = "") As DataTable
        ' The adapter uses Form_voroda's shared connection; Fill opens and closes it when it is
        ' closed, so the caller never manages the connection.
        Dim da As New SqlDataAdapter(sql, Form_voroda.con)
        ' With no code2 the code comes from TextBox1 (general card), otherwise from TextBox14
        ' (sub-account card). Val reads leading digits, so "12" becomes 12 and an empty box
        ' becomes 0.
        da.SelectCommand.Parameters.AddWithValue("@code", Val(If(code2 = "", TextBox1.Text, TextBox14.Text)))
        da.SelectCommand.Parameters.AddWithValue("@code2", Trim(code2))
        da.SelectCommand.Parameters.AddWithValue("@name", name)
        da.SelectCommand.Parameters.AddWithValue("@sharh", sharh)
        ' A fiscal year of Nothing falls back to an empty string so the parameter always has a
        ' value.
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim dt As New DataTable
        ' Fill also runs the update, insert and delete statements passed in; they return no rows,
        ' so callers get an empty table and ignore it.
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>Lists the general accounts of the fiscal year (and the shared ones, id 1) in DataGridView1.</summary>
    Private Sub db2_show()
        ' Rows with id 1 are listed whatever their fiscal year, next to the year's own accounts,
        ' sorted by code.
        Dim dv As New DataView(hasab_qry("SELECT * FROM hasab_kol where (salmali=@salmali or id=1)"))
        dv.Sort = "code"
        ' Columns are bound by position, so the grid's first three columns must exist in this
        ' order for code, name and description.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dv
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"
        DataGridView1.Columns(2).DataPropertyName = "sharh"
        ' Clears the default highlight on the current row after binding, the same way ne2 does for
        ' DataGridView2.
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            DataGridView1.CurrentRow.Selected = False
        End If
    End Sub

    ''' <summary>Empties the general-account fields and reloads their list for a new entry.</summary>
    Private Sub ne1()
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
        db2_show()
        Me.ActiveControl = TextBox1
    End Sub

    ''' <summary>
    ''' Saves the general account in TextBox1 (code), TextBox2 (name) and TextBox3 (description):
    ''' updated when the year holds it, inserted otherwise. The shared accounts (id 1) are fixed.
    ''' </summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نماید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.ActiveControl = TextBox1
            Exit Sub
        End If
        ' The shared check ignores the fiscal year and runs before the confirmation, so the user
        ' is never asked to save a change that would be refused.
        If hasab_qry("SELECT code FROM hasab_kol where code=@code and id=1").Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حساب کل فوق قابل تغییر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> DialogResult.Yes Then Exit Sub
        ' The year decides update or insert: an existing code only gets a new name and
        ' description, so the code itself is never changed here.
        If hasab_qry("SELECT code FROM hasab_kol where code=@code and salmali=@salmali").Rows.Count > 0 Then
            hasab_qry("update hasab_kol set name=@name,sharh=@sharh where code=@code and salmali=@salmali", "", Trim(TextBox2.Text), Trim(TextBox3.Text))
        Else
            ' New accounts get id 0, so they never count as shared by the id=1 checks.
            hasab_qry("insert into hasab_kol(code,name,sharh,salmali,id) values(@code,@name,@sharh,@salmali,0)", "", Trim(TextBox2.Text), Trim(TextBox3.Text))
        End If
        ' ne1 clears the card and reloads the list so the saved account shows at once.
        ne1()
    End Sub

    ''' <summary>Deletes the general account in TextBox1 while no sub-account or voucher line uses it.</summary>
    Private Sub del1()
        If Trim(TextBox1.Text) = "" Then Exit Sub
        If hasab_qry("SELECT code FROM hasab_kol where code=@code and id=1").Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حساب کل فوق قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Either a sub-account under this code or a voucher line in sanad2 within the fiscal year
        ' blocks the delete.
        If hasab_qry("SELECT code1 FROM hasab_moein where code1=@code and salmali=@salmali").Rows.Count > 0 Or hasab_qry("SELECT code FROM sanad2 where code=@code and salmali=@salmali").Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حساب کل فوق استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید حساب کل " & TextBox1.Text & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
            ' The id condition keeps shared rows out of the delete as well, on top of the earlier
            ' check.
            hasab_qry("delete from hasab_kol where code=@code and salmali=@salmali and (id is null or id<>1)")
            ne1()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the sub-account TextBox14/TextBox11 while no voucher line uses it and it is not one
    ''' of the default accounts (pish_farz).
    ''' </summary>
    Private Sub del2()
        ' Both the general code and the sub code are required; with either blank the sub does
        ' nothing and shows no message.
        If Trim(TextBox14.Text) = "" Or Trim(TextBox11.Text) = "" Then Exit Sub
        ' Passing code2 to hasab_qry makes it take @code from TextBox14, so these queries match
        ' the sub-account card rather than the general one.
        Dim code2 As String = Trim(TextBox11.Text)
        ' A voucher line or a pish_farz entry with this code pair in the fiscal year blocks the
        ' delete.
        If hasab_qry("SELECT code FROM sanad2 where code=@code and code2=@code2 and salmali=@salmali", code2).Rows.Count > 0 Or hasab_qry("SELECT code1 FROM pish_farz where code1=@code and code2=@code2 and salmali=@salmali", code2).Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حساب معین فوق استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The message shows the two codes run together: general 12 and sub 3 appear as 123.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید حساب معین " & Trim(TextBox14.Text) & code2 & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
            hasab_qry("delete from hasab_moein where code1=@code and code2=@code2 and salmali=@salmali", code2)
            ' ne2 refreshes the card, so the next proposed sub code is computed again after the
            ' delete.
            ne2()
        End If
    End Sub

    ' Opens on the general accounts, their list loaded and the card empty.
    Private Sub Form_tarif_hasab_a_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        load_row = 0
        ne1()
    End Sub
End Class
