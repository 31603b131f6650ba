' Lists, adds, edits and deletes the dated rows of Table_MoshtariyanPoshtibaniDate that belong to
' the key held in Frm_ListMostariyan.TId. Loading checks the shared connection cone and then calls
' reset, which reloads the grid newest-first and refills the date and name boxes. Picking a grid
' row copies its date, name and Id into t1, t2 and the id field. sabt then updates that row, or
' inserts a new one when id matches no row; del removes it. Every change ends with reset, so id
' returns to 0 and the grid is reloaded.
Option Compare Text
Imports System.Data.SqlClient
Public Class Frm_ListMostariyanDataPostibani1
    Dim dtab As New DataTable
    ''' <summary>
    ''' Id of the grid row being edited; 0 means no row is selected, which makes sabt insert and del
    ''' refuse.
    ''' </summary>
    Dim id As Double = 0

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The grid is reloaded before id is cleared, so id ends at 0 whatever the reload did to the
    ''' current row; t2 falls back to the text on Frm_vorod.
    ''' </summary>
    Private Sub reset()
        Call db_m_show()
        t1.Text = date_roze
        id = 0
        t2.Text = Frm_vorod.t2.Text.Trim()
        t2.Focus()

    End Sub
    ''' <summary>
    ''' Every query here filters on Val of TId, so non-numeric text in that box becomes key 0.
    ''' </summary>
    Private Sub db_m_show()

        Dim dt As New DataTable
        Dim da As New SqlDataAdapter("select * from Table_MoshtariyanPoshtibaniDate where Idkarbar=@Idkarbar order by DateP  DESC  ", cone)
        da.SelectCommand.Parameters.AddWithValue("@Idkarbar", CStr(Val(Frm_ListMostariyan.TId.Text)))
        da.Fill(dt)
        DataGridView1.RootTable.FilterCondition = Nothing
        DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False

        ' Errors are ignored, so a grid without these filter cells still loads.
        Try
            DataGridView1.FilterRow.Cells(0).Value = ""
            DataGridView1.FilterRow.Cells(1).Value = ""
            DataGridView1.FilterRow.Cells(2).Value = ""
        Catch ex As Exception

        End Try

        ' The three grid columns are bound after the source is set, and their positions are what
        ' DataGridView1_CurrentCellChanged reads back as date, name and Id.
        DataGridView1.DataSource = dt
        DataGridView1.RootTable.Columns(0).DataMember = "DateP"
        DataGridView1.RootTable.Columns(1).DataMember = "NameKarbar"
        DataGridView1.RootTable.Columns(2).DataMember = "Id"
        ' Asks the grid for a row position that no data row has; any error the grid raises is
        ' ignored.
        Try
            DataGridView1.Row = -1000
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Form_Tarif_Sharh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "لیست پشتیبانی های مشتری  " & Frm_ListMostariyan.tt3.Text
        Try
            ' With a closed connection the form shows an error and skips reset, so the grid stays
            ' empty.
            If cone.State = ConnectionState.Closed Then
                ShowMessage(1, "ارتباط با چکاد برقرار نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception

        End Try
        Call reset()
    End Sub
    Private Sub Form_Tarif_Sharh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Call reset()
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()

    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Call del()
    End Sub
    ''' <summary>
    ''' Checks run in order: date, then name, then a Yes/No prompt; the first failure focuses its
    ''' box and stops.
    ''' </summary>
    Private Sub sabt()

        If Not IsDate(tabdil(Trim(t1.Text))) Then
            ShowMessage(1, "لطفا تاریخ  را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.t1.Focus()
            Exit Sub
        ElseIf Trim(t2.Text) = "" Then
            ShowMessage(1, "لطفا نام کاربر  را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.t2.Focus()
            Exit Sub
        ElseIf ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            Dim dt As New DataTable
            ' Looks up the current id under the same key; with id 0 no row is expected, so a new
            ' row is inserted.
            Dim da As New SqlDataAdapter("select Id from Table_MoshtariyanPoshtibaniDate where   Idkarbar=@Idkarbar and id =@id  ", cone)
            da.SelectCommand.Parameters.AddWithValue("@Idkarbar", CStr(Val(Frm_ListMostariyan.TId.Text)))
            da.SelectCommand.Parameters.AddWithValue("@id", CStr(id))
            da.Fill(dt)
            Dim insert As New SqlCommand
            insert.CommandType = CommandType.Text
            insert.Connection = cone
            If dt.Rows.Count < 1 Then
                insert.CommandText = "insert into Table_MoshtariyanPoshtibaniDate( Idkarbar," & _
                                        " NameKarbar, DateP" & _
                                        ")values(@Idkarbar, @NameKarbar, @DateP)"
            Else
                insert.CommandText = " update Table_MoshtariyanPoshtibaniDate set " & _
                                        "  Idkarbar=@Idkarbar, NameKarbar=@NameKarbar, DateP=@DateP" & _
                                        " where   Idkarbar=@IdkarbarW and id =@IdW  "
                insert.Parameters.AddWithValue("@IdkarbarW", CStr(Val(Frm_ListMostariyan.TId.Text)))
                insert.Parameters.AddWithValue("@IdW", CStr(id))
            End If
            insert.Parameters.AddWithValue("@Idkarbar", Val(Frm_ListMostariyan.TId.Text))
            insert.Parameters.AddWithValue("@NameKarbar", Trim(t2.Text))
            ' The stored date is t1's trimmed text as shown, not the value returned by tabdil.
            insert.Parameters.AddWithValue("@DateP", Trim(t1.Text))
            insert.ExecuteNonQuery()
            reset()
        End If
    End Sub
    ''' <summary>
    ''' Nothing is deleted until a grid row has set id and the user confirms; the delete is limited
    ''' to both the key and the id.
    ''' </summary>
    Private Sub del()
        If (id = 0) Then
            ShowMessage(1, "ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.t1.Focus()
            Exit Sub
        Else
            If ShowMessage(1, "آیا می خواهید ردیف انتخابی حذف شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Dim cmd As New SqlCommand("delete from Table_MoshtariyanPoshtibaniDate where   Idkarbar=@Idkarbar and id =@id   ", cone)
                cmd.Parameters.AddWithValue("@Idkarbar", CStr(Val(Frm_ListMostariyan.TId.Text)))
                cmd.Parameters.AddWithValue("@id", CStr(id))
                cmd.ExecuteNonQuery()
                reset()
            End If
        End If
    End Sub
    ''' <summary>
    ''' F2 clears, F4 saves, F5 deletes and F6 calls print from the navigator, t1 or Button1.
    ''' </summary>
    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, t1.KeyUp, Button1.KeyUp
        If e.KeyCode = Keys.F2 Then reset()
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F6 Then print()
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown

        ' Down or Enter moves to t2 only when the date box is not empty.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(t1.Text) = "" Then
                ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
            Else
                t2.Focus()
            End If
        Else

        End If
    End Sub
    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        ' Down or Enter on a filled name box moves focus to the save button so the next Enter
        ' saves.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(t2.Text) = "" Then
                ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Focus()
            Else
                Me.ActiveControl = Me.BindingNavigator1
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
            ' id is cleared first, so if reading a cell fails it stays 0 and save inserts instead
            ' of overwriting.
            id = 0
            t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            t2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            id = Val(DataGridView1.CurrentRow.Cells(2).Value)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub t6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        ' Slashes are stripped, the digits are read with Val and written back with the mask:
        ' typing 12345678 gives 1234/56/78. Text that gives 0 formats as "//", and that value is
        ' cleared on the next pass.
        If t1.Text <> "//" And t1.Text <> "" Then
            t1.Text = Format(Val(Replace(t1.Text, "/", "")), "####/##/##")
            ' Assigning Text inside its own change event raises the event again; that second pass
            ' rebuilds the same string, and moving the caret to the end keeps typing in place.
            t1.SelectionStart = Len(t1.Text)
        Else
            t1.Clear()
        End If
    End Sub
    Private Sub t1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Leave
        ' An empty box passes; any other text that fails the tabdil and IsDate check is cleared
        ' and focus is held in t1.
        If Not IsDate(tabdil(t1.Text)) And t1.Text.Trim <> "" Then
            ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Clear()
            t1.Focus()
            Exit Sub
        End If
    End Sub
End Class
