' Maintains one level of a four-level code/name hierarchy stored in the tables astan, shahrastan,
' bakhsh and dahastan, with the level chosen by noe. Each level below the first is scoped by
' parent codes read from the set_data.SFrm_Tarif_Deh_a form: TextBox1 for code_a, TextBox3 for
' code_sh and TextBox5 for code_b. The grid, filled by db_show, feeds TextBox1/TextBox2 through
' CellEnter; sabt then inserts or renames the row and del removes it. Both finish with reset,
' which reloads the grid and clears the inputs. TextBox3 and TextBox4 build SQL filter fragments
' held in s1 and s2, which db_show appends to its query. Option Compare Text makes the = string
' comparisons below case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Public Class Form_Tarif_Deh_Os

    ''' <summary>
    ''' Level selector, set from outside before the form is shown: 1 astan, 2 shahrastan, 3 bakhsh,
    ''' 4 dahastan. Any other value makes sabt, del and TextBox1_TextChanged do nothing, and db_show
    ''' rebinds whatever dtab already holds.
    ''' </summary>
    Public noe As Integer
    ''' <summary>
    ''' Shared scratch table: db_show binds it to the grid, but the sabt and del routines also
    ''' overwrite it with their lookup results, and reset reloads it afterwards.
    ''' </summary>
    Dim dtab As New DataTable
    ''' <summary>
    ''' s1 is the code filter built from TextBox3 and s2 is the name filter built from TextBox4.
    ''' Both are raw SQL fragments appended after the WHERE clause in db_show, and "" means no
    ''' filter.
    ''' </summary>
    Dim s1, s2 As String

    ''' <summary>
    ''' Builds a parameter with no explicit SqlDbType, so the type is inferred from the String
    ''' value.
    ''' </summary>
    Private Function prm(ByVal name As String, ByVal value As String) As SqlParameter
        Dim p As New SqlParameter()
        p.ParameterName = name
        p.Value = value
        Return p
    End Function

    ''' <summary>
    ''' Runs a parameterised SELECT on a connection from ClsFunction.setcon and returns the rows. An
    ''' empty table means no match, which the callers test with Rows.Count.
    ''' </summary>
    Private Function qry(ByVal sql As String, ByVal ParamArray prms() As SqlParameter) As DataTable
        Dim dt As New DataTable
        Dim CMD As New SqlCommand(sql, ClsFunction.setcon())
        CMD.Parameters.AddRange(prms)
        Dim da As New SqlDataAdapter(CMD)
        da.Fill(dt)
        Return dt
    End Function

    ''' <summary>
    ''' Parameterised counterpart of qry for DELETE statements; it returns nothing and any SQL error
    ''' propagates to the caller.
    ''' </summary>
    Private Sub exec(ByVal sql As String, ByVal ParamArray prms() As SqlParameter)
        Dim CMD As New SqlCommand(sql, ClsFunction.setcon())
        CMD.Parameters.AddRange(prms)
        CMD.ExecuteNonQuery()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The four per-level resets are identical, because db_show itself branches on noe.
    ''' </summary>
    Private Sub reset_a()
        db_show()

    End Sub

    Private Sub reset_sh()
        db_show()

    End Sub

    Private Sub reset_b()
        db_show()
    End Sub
    Private Sub reset_da()
        db_show()
    End Sub
    ''' <summary>
    ''' Common end state after load, save, delete, New, F2 and closing: the grid is reloaded for the
    ''' current level, all four boxes are emptied and both filter fragments are dropped.
    ''' </summary>
    Private Sub reset()
        If noe = 1 Then
            reset_a()
        End If
        If noe = 2 Then
            reset_sh()
        End If
        If noe = 3 Then
            reset_b()
        End If
        If noe = 4 Then
            reset_da()
        End If
        ' The boxes are cleared after db_show, so any values the rebinding pushes in through
        ' CellEnter are wiped. Clearing TextBox1 also fires TextBox1_TextChanged, which looks up
        ' an empty code and normally clears TextBox2 again.
        TextBox2.Clear()
        TextBox1.Clear()
        TextBox1.Focus()
        TextBox3.Clear()
        TextBox4.Clear()
        ' The filter strings are reset here, after the grid load, so the reload above still uses
        ' the filters that were active when reset was called.
        s1 = ""
        s2 = ""
    End Sub


    ''' <summary>
    ''' Every branch aliases its columns to code and name, because the grid columns are bound by
    ''' those names below, not generated.
    ''' </summary>
    Private Sub db_show()

        ' Level 1 has no parent, so s1 and s2 must start with " where ". For the other levels they
        ' start with " and ", to extend the existing parent-code condition.
        If noe = 1 Then
            dtab = objDbfunctions.FunQry("select code_a as code ,name_a as name from astan " + s1 + s2 + " order by code_a", ClsFunction.DataType.DataTable)
        End If
        If noe = 2 Then
            ' Example: noe=2, parent code 5 and TextBox3 "12" give "... where code_a=@code_a and
            ' code_sh like '%12%'  order by code_a,code_sh".
            dtab = qry("select code_sh as code ,name_sh as name from shahrastan where code_a=@code_a" + s1 + s2 + " order by code_a,code_sh", prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)))
        End If
        If noe = 3 Then
            dtab = qry("select code_b as code ,name_b as name from bakhsh where code_sh=@code_sh and code_a=@code_a" + s1 + s2 + " order by code_a,code_sh,code_b", prm("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text)), prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)))
        End If
        If noe = 4 Then
            dtab = qry("select code_da as code ,name_da as name from dahastan where code_b=@code_b " + " and code_sh=@code_sh and code_a=@code_a" + s1 + s2 + " order by code_a,code_sh,code_b,code_da", prm("@code_b", Trim(set_data.SFrm_Tarif_Deh_a.TextBox5.Text)), prm("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text)), prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)))
        End If
        ' Clearing DataSource first forces a full rebind when the same dtab instance is assigned
        ' again.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab

        ' The grid's first two designer columns display the aliased code and name fields. The grid
        ' therefore needs at least two columns, or this indexing throws.
        DataGridView1.Columns(0).DataPropertyName = "code"
        DataGridView1.Columns(1).DataPropertyName = "name"


        Dim DgvCellStyle As New DataGridViewCellStyle()
        DgvCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DgvCellStyle
        ' Clears the selection that binding leaves on the first row. Failures are ignored, for
        ' example when the grid is not ready to change its current cell.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Closing resets the inputs and filter strings, so the instance holds no leftover text after
    ''' it closes.
    ''' </summary>
    Private Sub Form_Tarif_Deh_Os_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        reset()

    End Sub

    ''' <summary>
    ''' Shown, not Load, does the first grid fill, so noe set by the caller after construction is
    ''' already in place.
    ''' </summary>
    Private Sub Form_Tarif_Sharh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()

    End Sub

   
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    ''' <summary>
    ''' Upsert for level 1: it looks up the code first and inserts when it is absent, otherwise it
    ''' only renames the existing row.
    ''' </summary>
    Private Sub sabt_a()
        ' This lookup runs before the confirmation dialog, so its result decides between insert
        ' and update even though the user may wait before answering.
        dtab = qry("select *   from astan  where code_a=@code_a  ", prm("@code_a", Trim(TextBox1.Text)))

        ' Nothing is written unless the confirmation dialog returns Yes.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
            Dim CMD1 As New SqlCommand
            CMD1.Connection = ClsFunction.setcon()
            ' Zero matching rows means a new code, so both code and name are inserted; otherwise
            ' only name_a changes and the code itself is never edited here.
            If dtab.Rows.Count < 1 Then
                Dim CMD As New SqlCommand
                CMD.Connection = ClsFunction.setcon()
                CMD.CommandText = "insert into astan(code_a,name_a)values(@code_a,@name_a)"
                CMD.Parameters.AddWithValue("@code_a", Trim(TextBox1.Text))
                CMD.Parameters.AddWithValue("@name_a", Trim(TextBox2.Text))
                CMD.ExecuteNonQuery()
                reset()
            Else
                CMD1.CommandText = " update astan set name_a=@name_a where code_a=@code_a "
                CMD1.CommandType = CommandType.Text
                CMD1.Parameters.AddWithValue("@name_a", Trim(TextBox2.Text))
                CMD1.Parameters.AddWithValue("@code_a", TextBox1.Text)
                CMD1.ExecuteNonQuery()
                reset()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Level 2 upsert: the key is the parent code_a from the other form plus code_sh from TextBox1,
    ''' so the same code_sh may exist under different parents.
    ''' </summary>
    Private Sub sabt_sh()
        ' If the other form's TextBox1 is empty, the lookup and the insert both use an empty
        ' code_a.
        dtab = qry("select *  from shahrastan  where code_a=@code_a and  code_sh=@code_sh  ", prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)), prm("@code_sh", Trim(TextBox1.Text)))


        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
            Dim CMD1 As New SqlCommand
            CMD1.Connection = ClsFunction.setcon()
            If dtab.Rows.Count < 1 Then
                Dim CMD As New SqlCommand
                CMD.Connection = ClsFunction.setcon()
                CMD.CommandText = "insert into shahrastan(code_a,code_sh,name_sh)values(@code_a,@code_sh,@name_sh)"
                CMD.Parameters.AddWithValue("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text))
                CMD.Parameters.AddWithValue("@code_sh", Trim(TextBox1.Text))
                CMD.Parameters.AddWithValue("@name_sh", Trim(TextBox2.Text))
                CMD.ExecuteNonQuery()
                reset()
            Else
                CMD1.CommandText = " update shahrastan set name_sh=@name_sh where code_a=@code_a and code_sh=@code_sh "
                CMD1.CommandType = CommandType.Text
                CMD1.Parameters.AddWithValue("@name_sh", Trim(TextBox2.Text))
                CMD1.Parameters.AddWithValue("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text))
                CMD1.Parameters.AddWithValue("@code_sh", TextBox1.Text)
                CMD1.ExecuteNonQuery()
                reset()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Level 3 upsert, keyed by code_a and code_sh from the other form plus code_b from TextBox1.
    ''' </summary>
    Private Sub sabt_b()
        dtab = qry("select *  from bakhsh  where code_a=@code_a and code_sh=@code_sh and  code_b=@code_b  ", prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)), prm("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text)), prm("@code_b", Trim(TextBox1.Text)))


        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
            Dim CMD1 As New SqlCommand
            CMD1.Connection = ClsFunction.setcon()
            If dtab.Rows.Count < 1 Then
                Dim CMD As New SqlCommand
                CMD.Connection = ClsFunction.setcon()
                CMD.CommandText = "insert into bakhsh(code_a,code_sh,code_b,name_b)values(@code_a,@code_sh,@code_b,@name_b)"
                CMD.Parameters.AddWithValue("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text))
                CMD.Parameters.AddWithValue("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text))
                CMD.Parameters.AddWithValue("@code_b", Trim(TextBox1.Text))
                CMD.Parameters.AddWithValue("@name_b", Trim(TextBox2.Text))
                CMD.ExecuteNonQuery()
                reset()

            Else
                CMD1.CommandText = " update bakhsh set name_b=@name_b where  code_a=@code_a and code_sh=@code_sh and code_b=@code_b "
                CMD1.CommandType = CommandType.Text
                CMD1.Parameters.AddWithValue("@name_b", Trim(TextBox2.Text))
                CMD1.Parameters.AddWithValue("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text))
                CMD1.Parameters.AddWithValue("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text))
                CMD1.Parameters.AddWithValue("@code_b", TextBox1.Text)
                CMD1.ExecuteNonQuery()
                reset()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Level 4 upsert, keyed by the three parent codes from the other form's TextBox1, TextBox3 and
    ''' TextBox5 plus code_da from TextBox1.
    ''' </summary>
    Private Sub sabt_da()

        dtab = qry("select *  from dahastan  where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and  code_da=@code_da  ", prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)), prm("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text)), prm("@code_b", Trim(set_data.SFrm_Tarif_Deh_a.TextBox5.Text)), prm("@code_da", Trim(TextBox1.Text)))


        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
            Dim CMD1 As New SqlCommand
            CMD1.Connection = ClsFunction.setcon()
            If dtab.Rows.Count < 1 Then
                Dim CMD As New SqlCommand
                CMD.Connection = ClsFunction.setcon()
                CMD.CommandText = "insert into dahastan(code_a,code_sh,code_b,code_da,name_da)values(@code_a,@code_sh,@code_b,@code_da,@name_da)"
                CMD.Parameters.AddWithValue("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text))
                CMD.Parameters.AddWithValue("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text))
                CMD.Parameters.AddWithValue("@code_b", Trim(set_data.SFrm_Tarif_Deh_a.TextBox5.Text))
                CMD.Parameters.AddWithValue("@code_da", Trim(TextBox1.Text))
                CMD.Parameters.AddWithValue("@name_da", Trim(TextBox2.Text))
                CMD.ExecuteNonQuery()
                reset()

            Else
                CMD1.CommandText = " update dahastan set name_da=@name_da where  code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da "
                CMD1.CommandType = CommandType.Text
                CMD1.Parameters.AddWithValue("@name_da", Trim(TextBox2.Text))
                CMD1.Parameters.AddWithValue("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text))
                CMD1.Parameters.AddWithValue("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text))
                CMD1.Parameters.AddWithValue("@code_b", Trim(set_data.SFrm_Tarif_Deh_a.TextBox5.Text))
                CMD1.Parameters.AddWithValue("@code_da", TextBox1.Text)
                CMD1.ExecuteNonQuery()
                reset()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Save entry point for the toolbar and F4: it requires a non-blank code and name before
    ''' dispatching on noe. Each validation failure shows an error and moves focus to the offending
    ''' box.
    ''' </summary>
    Private Sub sabt()
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد  را وارد نمایید", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        If Trim(TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام  را وارد نمایید", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()

            Exit Sub
        End If
        If noe = 1 Then
            sabt_a()
        End If
        If noe = 2 Then
            sabt_sh()
        End If
        If noe = 3 Then
            sabt_b()
        End If
        If noe = 4 Then
            sabt_da()
        End If
    End Sub


    ''' <summary>
    ''' Delete for level 1 in four steps: the code must exist, no shahrastan row may reference it,
    ''' the user must confirm, then the row is deleted.
    ''' </summary>
    Private Sub del_a()

        dtab = qry("SELECT code_a  from astan  where code_a =@code_a", prm("@code_a", Trim(TextBox1.Text)))
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " موجود نمی باشد", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        ' Refuses to delete a code that still has child rows, so no shahrastan row is left
        ' pointing at a missing astan.
        dtab = qry("SELECT code_a  from shahrastan  where code_a =@code_a", prm("@code_a", Trim(TextBox1.Text)))
        If dtab.Rows.Count > 0 Then

            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " قبلا استفاده شده است", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBox1.Text & " حذف شود؟", "پیغام ", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

            ' After deleting, the other form's selection pair TextBox1/TextBox2 is cleared if it
            ' showed the deleted code. With Option Compare Text this match ignores case.
            exec(" delete from astan where   code_a=@code_a ", prm("@code_a", Trim(TextBox1.Text)))

            If Trim(TextBox1.Text) = Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text) Then
                set_data.SFrm_Tarif_Deh_a.TextBox1.Text = ""
                set_data.SFrm_Tarif_Deh_a.TextBox2.Text = ""

            End If
            reset()

        End If

    End Sub

    ''' <summary>
    ''' Level 2 delete: the same existence, child-check, confirm and delete sequence, scoped by the
    ''' parent code_a.
    ''' </summary>
    Private Sub del_sh()
        dtab = qry("SELECT code_a  from shahrastan  where code_a=@code_a and code_sh =@code_sh", prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)), prm("@code_sh", Trim(TextBox1.Text)))
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " موجود نمی باشد", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        ' Children of a shahrastan row are bakhsh rows with the same code_a and code_sh.
        dtab = qry("SELECT code_a  from bakhsh  where code_a=@code_a and code_sh =@code_sh", prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)), prm("@code_sh", Trim(TextBox1.Text)))
        If dtab.Rows.Count > 0 Then

            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " قبلا استفاده شده است", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBox1.Text & " حذف شود؟", "پیغام ", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

            exec(" delete from shahrastan where   code_a=@code_a and code_sh =@code_sh ", prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)), prm("@code_sh", Trim(TextBox1.Text)))

            ' Clears the other form's TextBox3/TextBox4 pair, which holds the currently chosen
            ' level-2 code and name.
            If Trim(TextBox1.Text) = Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text) Then
                set_data.SFrm_Tarif_Deh_a.TextBox3.Text = ""
                set_data.SFrm_Tarif_Deh_a.TextBox4.Text = ""

            End If
            reset()

        End If
    End Sub
    ''' <summary>
    ''' Level 3 delete, scoped by code_a and code_sh; a row is blocked while any dahastan row uses
    ''' its code_b.
    ''' </summary>
    Private Sub del_b()
        dtab = qry("SELECT code_a  from bakhsh  where code_a=@code_a and code_sh=@code_sh  and code_b =@code_b", prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)), prm("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text)), prm("@code_b", Trim(TextBox1.Text)))
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " موجود نمی باشد", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        dtab = qry("SELECT code_a  from dahastan  where code_sh=@code_sh and  code_a=@code_a and code_b =@code_b", prm("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text)), prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)), prm("@code_b", Trim(TextBox1.Text)))
        If dtab.Rows.Count > 0 Then

            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " قبلا استفاده شده است", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBox1.Text & " حذف شود؟", "پیغام ", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            exec(" delete from bakhsh where   code_a=@code_a and code_sh=@code_sh and code_b =@code_b ", prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)), prm("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text)), prm("@code_b", Trim(TextBox1.Text)))
            ' Clears the other form's TextBox5/TextBox6 pair when it shows the deleted code_b.
            If Trim(TextBox1.Text) = Trim(set_data.SFrm_Tarif_Deh_a.TextBox5.Text) Then
                set_data.SFrm_Tarif_Deh_a.TextBox5.Text = ""
                set_data.SFrm_Tarif_Deh_a.TextBox6.Text = ""
            End If
            reset()
        End If
    End Sub
    ''' <summary>
    ''' Level 4 delete: the child table checked here is dehyari, keyed by all four codes.
    ''' </summary>
    Private Sub del_da()
        dtab = qry("SELECT code_a  from dahastan  where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da =@code_da", prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)), prm("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text)), prm("@code_b", Trim(set_data.SFrm_Tarif_Deh_a.TextBox5.Text)), prm("@code_da", Trim(TextBox1.Text)))
        If dtab.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " موجود نمی باشد", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        dtab = qry("SELECT code_a  from dehyari  where code_b=@code_b and code_sh=@code_sh and  code_a=@code_a and code_da =@code_da", prm("@code_b", Trim(set_data.SFrm_Tarif_Deh_a.TextBox5.Text)), prm("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text)), prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)), prm("@code_da", Trim(TextBox1.Text)))
        If dtab.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " قبلا استفاده شده است", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید کد " & TextBox1.Text & " حذف شود؟", "پیغام ", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            exec(" delete from dahastan where   code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da =@code_da", prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)), prm("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text)), prm("@code_b", Trim(set_data.SFrm_Tarif_Deh_a.TextBox5.Text)), prm("@code_da", Trim(TextBox1.Text)))
            ' Clears the other form's TextBox7/TextBox8 pair when it shows the deleted code_da.
            If Trim(TextBox1.Text) = Trim(set_data.SFrm_Tarif_Deh_a.TextBox7.Text) Then
                set_data.SFrm_Tarif_Deh_a.TextBox7.Text = ""
                set_data.SFrm_Tarif_Deh_a.TextBox8.Text = ""
            End If
            reset()
        End If
    End Sub
    ''' <summary>
    ''' Delete entry point for the toolbar and F5. Only the code is required, because the name plays
    ''' no part in the delete key.
    ''' </summary>
    Private Sub del()
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد  را وارد نمایید", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox1.Focus()
            Exit Sub
        End If
        If noe = 1 Then
            del_a()
        End If
        If noe = 2 Then
            del_sh()
        End If
        If noe = 3 Then
            del_b()
        End If
        If noe = 4 Then
            del_da()
        End If
    End Sub


    ''' <summary>
    ''' Copies the entered row's code and name into the edit boxes. Setting TextBox1 first fires its
    ''' TextChanged lookup, and TextBox2 is then overwritten with the grid's own name. Errors are
    ''' swallowed, for example when CurrentRow is Nothing.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Up returns to the code box. Down or Enter with a non-blank name moves focus onto the save
    ''' button of BindingNavigator1.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Return Then

            If Trim(TextBox2.Text) = "" Then

                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()
            Else
                ' The toolstrip has to become the active control before SaveToolStripButton.Select
                ' can take focus.
                Me.ActiveControl = Me.BindingNavigator1
                SaveToolStripButton.Select()
            End If
        Else
        End If
    End Sub
    ''' <summary>
    ''' Down or Enter in the code box moves to the name box only when a code was typed.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If Trim(TextBox1.Text) = "" Then

                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد کنید", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Focus()
            Else
                TextBox2.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Live lookup while the code is typed: if the code exists under the current parents, its
    ''' stored name fills TextBox2, otherwise TextBox2 is emptied. This runs one query per
    ''' keystroke.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        Dim dt As New DataTable

        If noe = 1 Then
            dt = qry("SELECT name_a FROM astan  where code_a=@code_a  ", prm("@code_a", Trim(TextBox1.Text)))
        End If
        If noe = 2 Then
            dt = qry("SELECT name_sh FROM shahrastan  where code_sh=@code_sh  and code_a=@code_a", prm("@code_sh", Trim(TextBox1.Text)), prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)))
        End If
        If noe = 3 Then
            dt = qry("SELECT name_b FROM bakhsh  where code_b=@code_b  and code_sh=@code_sh and code_a=@code_a", prm("@code_b", Trim(TextBox1.Text)), prm("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text)), prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)))
        End If
        If noe = 4 Then
            dt = qry("SELECT name_da FROM dahastan  where code_da=@code_da and code_sh=@code_sh and code_a=@code_a and code_b=@code_b", prm("@code_da", Trim(TextBox1.Text)), prm("@code_sh", Trim(set_data.SFrm_Tarif_Deh_a.TextBox3.Text)), prm("@code_a", Trim(set_data.SFrm_Tarif_Deh_a.TextBox1.Text)), prm("@code_b", Trim(set_data.SFrm_Tarif_Deh_a.TextBox5.Text)))
        End If


        ' Only the first row is read, since the key columns identify at most one row per level as
        ' sabt maintains them.
        If dt.Rows.Count > 0 Then
            TextBox2.Text = Trim(dt.Rows(0).Item(0).ToString)
        Else
            TextBox2.Clear()
        End If
    End Sub


    Private Sub print()

    End Sub
    

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        print()
    End Sub
    ''' <summary>
    ''' Shared digit filter for the code box and the code search box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox3.KeyPress
        ' Comparison operators bind left to right, so the last test reads (Trim(KeyChar) = "0") =
        ' False. A key passes if IsNumeric accepts it, if it is Backspace (code 8) or if it is
        ' "0"; any other character is blanked.
        If IsNumeric(e.KeyChar) = False And Not Asc(e.KeyChar) = 8 And Trim(e.KeyChar) = "0" = False Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()


    End Sub

    ''' <summary>
    ''' Form-wide shortcuts attached to the grid, the four boxes and the navigator: F2 reset, F4
    ''' save, F5 delete, F6 print and F11 jump to the code search box.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp, TextBox3.KeyUp, TextBox4.KeyUp, BindingNavigator1.KeyUp
        If e.KeyCode = Keys.F2 Then
            reset()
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
        ' Setting ActiveControl fires TextBox3.Enter, which clears the name filter.
        If e.KeyCode = Keys.F11 Then
            Try
                Me.ActiveControl = Me.TextBox3
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Left and Right arrows swap focus between the two search boxes.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = Me.TextBox4
        End If
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = Me.TextBox3
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the code filter on every change and refreshes the grid at once.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If Trim(TextBox3.Text) = "" Then
            s1 = ""
        Else
            If noe = 1 Then
                ' Single quotes are doubled before the text is placed inside the literal. Example:
                ' 1'2 becomes code_a like '%1''2%'.
                s1 = " where code_a like '%" & Replace(Trim(TextBox3.Text), "'", "''") & "%' "
            End If
            If noe = 2 Then
                ' Levels 2 to 4 start with " and ", because their base query already has a WHERE
                ' clause on the parent codes.
                s1 = " and code_sh like '%" & Replace(Trim(TextBox3.Text), "'", "''") & "%' "
            End If
            If noe = 3 Then
                s1 = " and code_b like '%" & Replace(Trim(TextBox3.Text), "'", "''") & "%' "
            End If
            If noe = 4 Then
                s1 = " and code_da like '%" & Replace(Trim(TextBox3.Text), "'", "''") & "%' "
            End If
        End If
        ' TextBox1 is cleared after the refresh so a code from a row no longer listed is not left
        ' in the edit box.
        db_show()
        TextBox1.Clear()
    End Sub

    ''' <summary>
    ''' Name filter built like the code filter, but as an N'' Unicode literal passed through
    ''' ClsFunction.toPersianSQL before being stored in s2.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If Trim(TextBox4.Text) = "" Then
            s2 = ""
        Else
            If noe = 1 Then
                s2 = " where " & ClsFunction.toPersianSQL("name_a like N'%" & Replace(Trim(TextBox4.Text), "'", "''") & "%' ")
            End If
            If noe = 2 Then
                s2 = " and " & ClsFunction.toPersianSQL("name_sh like N'%" & Replace(Trim(TextBox4.Text), "'", "''") & "%' ")
            End If
            If noe = 3 Then
                s2 = " and " & ClsFunction.toPersianSQL("name_b like N'%" & Replace(Trim(TextBox4.Text), "'", "''") & "%' ")
            End If
            If noe = 4 Then
                s2 = " and " & ClsFunction.toPersianSQL("name_da like N'%" & Replace(Trim(TextBox4.Text), "'", "''") & "%' ")
            End If
        End If
        db_show()
        TextBox1.Clear()

    End Sub

    ''' <summary>
    ''' Entering either search box empties the other. The cleared box's TextChanged handler then
    ''' resets its fragment, so the two filters do not pile up, which matters at level 1 where both
    ''' fragments start with " where ".
    ''' </summary>
    Private Sub TextBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Enter
        Try
            TextBox4.Clear()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Enter
        Try
            TextBox3.Clear()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens a fixed help page under a path built from set_data.buffer and
    ''' Form_Main_mali_a1.Helpe_Name. Any failure to start it is silently ignored.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            System.Diagnostics.Process.Start(set_data.buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page417.htm")

        Catch ex As Exception

        End Try
    End Sub
End Class
