' Lists the support entries recorded for one customer and lets the user add, edit and delete them.
' The grid is filled from a join of Table_Moshtariyan and Table_MoshtariyanPoshtibani, keyed by
' values read from Frm_ListMostariyan. Clicking a grid row copies its values into the editing
' controls and sets id and idKarbar. sabt then updates the row matching that key pair, or inserts
' a new one if there is no match. del removes the matching row, and after either change reset
' reloads the grid and clears the form. Every command runs on the shared connection cone, which
' the Load handler checks before anything else. Option Compare Text makes the string comparisons
' here case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_ListMostariyanSharh
    Dim dtab As New DataTable
    ''' <summary>
    ''' Id of the support row being edited. The value 0 stands for "no row picked since the last
    ''' reset"; del refuses to run then, and sabt's lookup with it normally finds nothing, so the
    ''' entry is inserted.
    ''' </summary>
    Dim id As Double = 0
    ''' <summary>
    ''' Customer key written to Idkarbar on insert and used in every WHERE clause. reset takes it
    ''' from Frm_ListMostariyan.TId, and selecting a grid row takes it from that row's IdAsli.
    ''' </summary>
    Dim idKarbar As Double = 0
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub reset()
        db_m_show()
        ' The entry date starts as date_roze. The TextChanged mask below then keeps it in
        ' ####/##/## form.
        t1.Text = date_roze
        id = 0
        ' New entries attach to the customer in TId, but the grid below is filtered by tt2. Both
        ' must refer to the same customer for a new entry to appear in the reloaded list.
        idKarbar = Val(Frm_ListMostariyan.TId.Text)
        TextboxX_fensaroAll1.Clear()
        TextBox1.Clear()
        TextBox2.Clear()
        ' The user name defaults to the text of the login form's t2 box.
        t2.Text = Frm_vorod.t2.Text.Trim
        ch.Checked = False
        ch1.Checked = False
        CheckBox1.Checked = False
        t3.Clear()
        t3.Focus()
    End Sub
    Private Sub db_m_show()
        Dim dtab As New DataTable
        ' The join links each support row to its customer through IdAsli = Idkarbar and keeps only
        ' the customer whose Id is in tt2. Rows come back newest DateP first.
        Dim dadapter As New SqlDataAdapter("SELECT       dbo.Table_Moshtariyan.IdAsli, dbo.Table_Moshtariyan.SoftName, dbo.Table_MoshtariyanPoshtibani.Id, dbo.Table_MoshtariyanPoshtibani.Idkarbar, dbo.Table_MoshtariyanPoshtibani.NameKarbar, dbo.Table_MoshtariyanPoshtibani.DateP,   dbo.Table_MoshtariyanPoshtibani.Sharh,   dbo.Table_MoshtariyanPoshtibani.HalNashodeh,   dbo.Table_MoshtariyanPoshtibani.Hal,   dbo.Table_MoshtariyanPoshtibani.shakh,   dbo.Table_MoshtariyanPoshtibani.mohlat,   dbo.Table_MoshtariyanPoshtibani.tarilkhal, dbo.Table_MoshtariyanPoshtibani.HalT FROM            dbo.Table_Moshtariyan INNER JOIN    dbo.Table_MoshtariyanPoshtibani ON dbo.Table_Moshtariyan.IdAsli = dbo.Table_MoshtariyanPoshtibani.Idkarbar where dbo.Table_Moshtariyan.Id =@Id  order by DateP  DESC  ", cone)
        ' Val turns non-numeric text into 0, so an empty tt2 queries for Id "0" rather than
        ' failing.
        dadapter.SelectCommand.Parameters.AddWithValue("@Id", CStr(Val(Frm_ListMostariyan.tt2.Text)))
        dadapter.Fill(dtab)
        ' The filter condition and filter-row cells are cleared so that a filter typed earlier
        ' cannot hide rows after a reload. The Try ignores the case where the filter row has no
        ' such cells.
        DataGridView1.RootTable.FilterCondition = Nothing
        DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Try
            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
            DataGridView1.FilterRow.Cells(2).Value = ""
        Catch
        End Try
        DataGridView1.DataSource = dtab
        ' These column positions are read back by index in DataGridView1_CurrentCellChanged (1
        ' DateP, 2 NameKarbar, 3 Sharh, 4 Id, 5 IdAsli, 6 HalNashodeh, 7 Hal, 8 shakh, 9 mohlat,
        ' 10 tarilkhal, 11 HalT). Changing the mapping here without changing that handler loads
        ' the wrong fields into the form.
        DataGridView1.RootTable.Columns(0).DataMember = "SoftName"
        DataGridView1.RootTable.Columns(1).DataMember = "DateP"
        DataGridView1.RootTable.Columns(2).DataMember = "NameKarbar"
        DataGridView1.RootTable.Columns(3).DataMember = "Sharh"
        DataGridView1.RootTable.Columns(4).DataMember = "Id"
        DataGridView1.RootTable.Columns(5).DataMember = "IdAsli"
        DataGridView1.RootTable.Columns(6).DataMember = "HalNashodeh"
        DataGridView1.RootTable.Columns(7).DataMember = "Hal"
        DataGridView1.RootTable.Columns(8).DataMember = "shakh"
        DataGridView1.RootTable.Columns(9).DataMember = "mohlat"
        DataGridView1.RootTable.Columns(10).DataMember = "tarilkhal"
        DataGridView1.RootTable.Columns(11).DataMember = "HalT"
        Try
            ' Row is set to an out-of-range position; any exception the grid raises for it is
            ' ignored.
            DataGridView1.Row = -1000
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Form_Tarif_Sharh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caption combines software, customer, mobile, phone, debt and support-end values read
        ' from the list form's text boxes.
        Text = "لیست پشتیبانی های نرم افزار " & Frm_ListMostariyan.tt1.Text & " مشتری  " & Frm_ListMostariyan.tt3.Text & " - " & Frm_ListMostariyan.tt14.Text & " موبایل " & Frm_ListMostariyan.tt15.Text & " تلفن " & Frm_ListMostariyan.tt16.Text & " بدهی " & Frm_ListMostariyan.tt12.Text & "  اتمام پشتیبانی " & Frm_ListMostariyan.tt8.Text & ""
        Try
            ' With the connection closed the handler leaves before reset. The grid stays empty, id
            ' stays 0 and idKarbar stays 0.
            If cone.State = ConnectionState.Closed Then
                Call Pmsgbox.ShowMessage(1, "ارتباط با چکاد برقرار نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        reset()
    End Sub

    Private Sub Form_Tarif_Sharh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        del()
    End Sub
    Private Sub sabt()
        ' t1 holds a solar-calendar date. shamsi_to_miliadi.tabdil converts it and IsDate checks
        ' the result. The checks run in order: date, user name, description, then the two optional
        ' dates. The first failure shows a message, focuses its control and stops the save.
        If Not IsDate(shamsi_to_miliadi.tabdil(Trim(t1.Text))) Then
            Call Pmsgbox.ShowMessage(1, "لطفا تاریخ  را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
        ElseIf Trim(t2.Text) = "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا نام کاربر  را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus()
        ElseIf Trim(t3.Text) = "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا شرح  را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t3.Focus()
        ElseIf Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox1.Text))) And TextBox1.Text <> "" And TextBox1.Text <> "//" Then
            Call Pmsgbox.ShowMessage(1, "لطفا تاریخ  را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
        ElseIf Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox2.Text))) And TextBox2.Text <> "" And TextBox2.Text <> "//" Then
            Call Pmsgbox.ShowMessage(1, "لطفا تاریخ  را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
        Else
            If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Dim dat As New DataTable
                ' Looks for an existing row with the current idKarbar and id. If none is found the
                ' entry is inserted, otherwise the same key pair is updated.
                Dim DAdapter As New SqlDataAdapter("select Id from Table_MoshtariyanPoshtibani where   Idkarbar=@WhereIdkarbar and id =@WhereId  ", cone)
                DAdapter.SelectCommand.Parameters.AddWithValue("@WhereIdkarbar", CStr(idKarbar))
                DAdapter.SelectCommand.Parameters.AddWithValue("@WhereId", CStr(id))
                DAdapter.Fill(dat)
                Dim cms As New SqlCommand
                cms.CommandType = CommandType.Text
                cms.Connection = cone
                If dat.Rows.Count < 1 Then
                    cms.CommandText = " insert into Table_MoshtariyanPoshtibani (HalNashodeh, Idkarbar, NameKarbar, DateP, Sharh,Hal,HalT ,shakh, mohlat, tarilkhal)values(@HalNashodeh,@Idkarbar, @NameKarbar, @DateP, @Sharh,@Hal,@HalT ,@shakh, @mohlat, @tarilkhal)"
                Else
                    cms.CommandText = " update Table_MoshtariyanPoshtibani  set   HalNashodeh=@HalNashodeh, NameKarbar=@NameKarbar, DateP=@DateP, Sharh=@Sharh,Hal=@Hal,HalT=@HalT ,shakh=@shakh, mohlat=@mohlat, tarilkhal=@tarilkhal where   Idkarbar=@WhereIdkarbar  and  id =@WhereId   "
                    ' The Where parameters are added only for the update, since the insert text
                    ' does not reference them.
                    cms.Parameters.AddWithValue("@WhereIdkarbar", CStr(idKarbar))
                    cms.Parameters.AddWithValue("@WhereId", CStr(id))
                End If
                ' Only the insert text uses @Idkarbar, so an edit never moves a row to another
                ' customer.
                cms.Parameters.AddWithValue("@Idkarbar", idKarbar)
                cms.Parameters.AddWithValue("@NameKarbar", Trim(t2.Text))
                ' Dates are stored as the masked solar text the user sees, not as the converted
                ' value that was only used for validation.
                cms.Parameters.AddWithValue("@DateP", Trim(t1.Text))
                cms.Parameters.AddWithValue("@Sharh", Trim(t3.Text))
                ' ch, ch1 and CheckBox1 feed HalNashodeh, Hal and HalT. They are read back from
                ' grid cells 6, 7 and 11.
                cms.Parameters.AddWithValue("@HalNashodeh", ch.Checked)
                cms.Parameters.AddWithValue("@Hal", ch1.Checked)
                cms.Parameters.AddWithValue("@HalT", CheckBox1.Checked)
                cms.Parameters.AddWithValue("@shakh", Trim(TextboxX_fensaroAll1.Text))
                cms.Parameters.AddWithValue("@mohlat", Trim(TextBox1.Text))
                cms.Parameters.AddWithValue("@tarilkhal", Trim(TextBox2.Text))
                cms.ExecuteNonQuery()
                ' reset reloads the grid and sets id back to 0, so the next save starts a new
                ' entry unless a row is picked again.
                reset()
            End If
        End If
    End Sub
    Private Sub del()
        ' With id still 0 since the last reset or failed selection, there is no row to target, so
        ' nothing is sent to the database.
        If id = 0 Then
            Call Pmsgbox.ShowMessage(1, "ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        Dim dat As New DataTable
        If Pmsgbox.ShowMessage(1, "آیا می خواهید ردیف انتخابی حذف شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            ' The delete matches both keys. idKarbar comes from the selected row's IdAsli, so only
            ' that customer's row with this Id can be removed.
            Dim cms As New SqlCommand("delete from Table_MoshtariyanPoshtibani where   Idkarbar=@WhereIdkarbar and id =@WhereId   ", cone)
            cms.Parameters.AddWithValue("@WhereIdkarbar", CStr(idKarbar))
            cms.Parameters.AddWithValue("@WhereId", CStr(id))
            cms.ExecuteNonQuery()
            reset()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts shared by t3, the toolbar, Button1 and t1: F2 starts a new entry, F4
    ''' saves, F5 deletes and F6 calls print. Other controls do not handle these keys.
    ''' </summary>
    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyUp, BindingNavigator1.KeyUp, Button1.KeyUp, t1.KeyUp
        If e.KeyCode = Keys.F2 Then
            Call reset()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.F5 Then
            del()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        ' Enter or Down on an empty t1 shows an error and keeps focus there. Otherwise focus skips
        ' t2, which reset already fills, and goes to t3.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(t1.Text) = "" Then
                Call Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
            Else
                t3.Focus()
            End If
        Else

        End If
    End Sub
    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        ' An empty user name keeps focus in t2; a filled one moves on to t3.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(t2.Text) = "" Then
                Call Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Focus()
            Else
                t3.Focus()
            End If
        Else

        End If
    End Sub
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        ' An empty description keeps focus in t3. Otherwise focus moves to the toolbar's Save
        ' button, ready to be pressed from the keyboard.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(t3.Text) = "" Then
                Call Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t3.Focus()
            Else
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If
        Else

        End If
    End Sub
    Private Sub print()
    End Sub
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try

        Catch ex As Exception

        End Try
    End Sub


    Private Sub DataGridView1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellChanged
        Try
            ' id is cleared first. If the handler fails before the Id cell is read, for example
            ' when there is no current row, id stays 0 and del will not run. Fields assigned
            ' before the failure keep their new values.
            id = 0
            t1.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            t2.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value)
            t3.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value)
            id = Val(DataGridView1.CurrentRow.Cells(4).Value)
            ' idKarbar is replaced with the row's own IdAsli, so sabt and del target the owner of
            ' the selected row rather than the TId value.
            idKarbar = Val(DataGridView1.CurrentRow.Cells(5).Value)
            ' Cell values are assigned directly. A null flag or text cell throws, and the Catch
            ' leaves the remaining fields as they were.
            ch.Checked = DataGridView1.CurrentRow.Cells(6).Value
            ch1.Checked = DataGridView1.CurrentRow.Cells(7).Value
            CheckBox1.Checked = DataGridView1.CurrentRow.Cells(11).Value

            TextboxX_fensaroAll1.Text = DataGridView1.CurrentRow.Cells(8).Value
            TextBox1.Text = DataGridView1.CurrentRow.Cells(9).Value
            TextBox2.Text = DataGridView1.CurrentRow.Cells(10).Value
        Catch ex As Exception

        End Try
    End Sub

    Private Sub t6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        If Not t1.Text = "//" And Not t1.Text = "" Then
            ' The slashes are stripped, the text is read as a number and the mask is reapplied.
            ' For example, typing 14020115 gives Val 14020115, which Format turns into 1402/01/15.
            ' A value of 0 formats as "//", and the Else branch clears that case. The caret is put
            ' back at the end because replacing Text moves it.
            t1.Text = Format(Val(Replace(t1.Text, "/", "")), "####/##/##")
            t1.SelectionStart = Len(t1.Text)
        Else
            t1.Clear()
        End If
    End Sub

    Private Sub t1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Leave
        ' On leaving t1, a non-empty text that does not convert to a valid date is cleared and
        ' focus is returned, so the user cannot tab away with a bad date.
        If Not IsDate(shamsi_to_miliadi.tabdil(t1.Text)) And t1.Text.Trim <> "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Clear()
            t1.Focus()
        Else
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Not TextBox1.Text = "//" And Not TextBox1.Text = "" Then
            ' Same digit-to-####/##/## mask as t1, for the first optional date.
            TextBox1.Text = Format(Val(Replace(TextBox1.Text, "/", "")), "####/##/##")
            TextBox1.SelectionStart = Len(TextBox1.Text)
        Else
            TextBox1.Clear()
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Not TextBox2.Text = "//" And Not TextBox2.Text = "" Then
            ' Same mask for the second optional date. An empty or "//" value is cleared and is
            ' later accepted by sabt as no date.
            TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
            TextBox2.SelectionStart = Len(TextBox2.Text)
        Else
            TextBox2.Clear()
        End If
    End Sub

    Private Sub ch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ch.KeyDown
        ' Down or Enter moves through ch, then the shakh text box, then TextBox1, then the Save
        ' button. Up walks back along the same chain.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextboxX_fensaroAll1.Focus()
        End If
    End Sub

    Private Sub TextboxX_fensaroAll1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll1.KeyDown
        If e.KeyCode = Keys.Up Then
            ch.Focus()
        End If

        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox1.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll1.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub

    Private Sub ch1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ch1.KeyDown
        ' The second chain runs from ch1 to TextBox2 and then to Save. Up from TextBox2 returns to
        ' ch1.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            ch1.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub

End Class
