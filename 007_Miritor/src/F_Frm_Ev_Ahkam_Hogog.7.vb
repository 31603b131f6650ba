' Event handlers of a partial form class that edits the amount rows of one sh_hokm record in
' DataGridView1 and stores them in p_Ev_Ahkam_Hogog. The database statements here are scoped by
' sh_hokm and the shared fields code_a, code_sh, code_b, code_da and code_dy, which these handlers
' read but never assign. Copy fills the shared dtCopy table from the grid. Paste later matches
' those rows to grid rows by the text in column 0 and writes each match with an update or an
' insert. Deleting removes the stored rows and the FrmFlag entry, then reloads through dg_show and
' set_sabt, while printing builds a report filtered by the same keys.
Imports System.Data.SqlClient
Partial Public Class F_Frm_Ev_Ahkam_Hogog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clause on TextboxX_chekad2_TextChanged_1 can attach to
    ''' its TextChanged event.
    ''' </summary>
    Friend WithEvents TextboxX_chekad2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Re-evaluates on every cell entry, because ReadOnly is set on whole columns and would
    ''' otherwise keep the state left by the previously entered row.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        If NoeMali = 3 Then
            ' The lock applies only when all three conditions hold together with NoeMali = 3; for
            ' any other combination the columns keep whatever ReadOnly state they already had.
            If code_a = "03" And code_karbar <> 110 And code_estekhdam <> 4 Then
                ' Columns 1 and 2 are locked first and unlocked only for the four names checked
                ' below, so entering any other row, for example one whose column 0 holds a
                ' different name, leaves both columns read-only.
                DataGridView1.Columns(1).ReadOnly = True
                DataGridView1.Columns(2).ReadOnly = True
                If Me.DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "حقوق پایه" Or Me.DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "کمک هزینه مسکن" Or Me.DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "کمک هزینه خوار وبار" Or Me.DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "کمک هزینه عائله مندی" Then
                    ' Even a matching row stays locked when ToolStripButton8 is disabled, the same
                    ' state that paste treats as already registered.
                    If ToolStripButton8.Enabled = True Then
                        DataGridView1.Columns(1).ReadOnly = False
                        DataGridView1.Columns(2).ReadOnly = False
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick

    End Sub

    Private Sub DataGridView1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDown

    End Sub

    ''' <summary>
    ''' Runs once the form is visible, so hiding the other form and reading the samat table happen
    ''' after loading rather than during it.
    ''' </summary>
    Private Sub F_Frm_Ev_Ahkam_Hogog_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try
            ' Any exception while hiding F_Frm_Ev_Ahkam_Moshakhasat is swallowed so it cannot stop
            ' the flag check below.
            F_Frm_Ev_Ahkam_Moshakhasat.Visible = False
        Catch ex As Exception

        End Try
        ' nomayeshmab is reset first and becomes True only when at least one samat row has
        ' tayid_karbar = 1.
        Me.nomayeshmab = False

        Dim dt1 As New DataTable
        dt1 = objDbfunctions.FunQry("select tayid_karbar from samat where tayid_karbar=1 ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            Me.nomayeshmab = True
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub کپیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کپیToolStripMenuItem.Click

        ' The query supplies dtCopy's two-column layout (name_mazaya, mablag); grid rows are
        ' appended after whatever rows it returns, and dtCopy stays in place for a later paste.
        dtCopy = objDbfunctions.FunQry("select name_mazaya,mablag  from p_Ev_Ahkam_Hogog where sh_hokm=N'-1000'     ", ClsFunction.DataType.DataTable)

        If Me.DataGridView1.Rows.Count > 0 Then
            Dim i As Integer = 0
            For i = 0 To DataGridView1.Rows.Count - 1
                ' Each row stores the trimmed name from column 0 and the numeric value of column
                ' 1; other columns such as the date are not copied.
                dtCopy.Rows.Add(DataGridView1.Rows(i).Cells(0).Value.ToString.Trim, Val(DataGridView1.Rows(i).Cells(1).Value.ToString.Trim))
            Next
            Pmsgbox.ShowMessage(1, "کپی اطلاعات انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else
            Pmsgbox.ShowMessage(1, "کپی اطلاعات انجام نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
    End Sub

    ''' <summary>
    ''' Writes copied amounts into the current record and the database; it refuses when
    ''' ToolStripButton8 is disabled or dtCopy has no rows.
    ''' </summary>
    Private Sub جایگذاریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریToolStripMenuItem.Click

        If Me.ToolStripButton8.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub

        End If
        If dtCopy.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات کپی نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Dim pasteFailed As Boolean = False
        If Me.DataGridView1.Rows.Count > 0 Then
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات کپی شده جایگذاری شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
                Exit Sub
            End If
            Dim i As Integer = 0
            Dim k As Integer = 0
            ' Every grid row is compared with every copied row, so if dtCopy holds the same name
            ' twice, each match is written in turn and the later amount is the one left.
            For i = 0 To Me.DataGridView1.Rows.Count - 1
                For k = 0 To dtCopy.Rows.Count - 1
                    If dtCopy.Rows(k)(0).ToString.Trim = DataGridView1.Rows(i).Cells(0).Value.ToString.Trim Then
                        ' The grid cell changes before the database write. If the write fails,
                        ' the old amount is put back and the failure is reported at the end.
                        Dim mablagGhabli As Object = DataGridView1.Rows(i).Cells(1).Value
                        DataGridView1.Rows(i).Cells(1).Value = Val(dtCopy.Rows(k)(1).ToString.Trim)
                        Try
                            ' Column 3 holds the stored olaviat; a positive value means the row
                            ' already exists, so only mablag and date_ejra are updated by the full
                            ' key plus name.
                            If Val(DataGridView1.Rows(i).Cells(3).Value.ToString) > 0 Then
                                Dim cmd2 As New SqlCommand
                                cmd2.Connection = ClsFunction.setcon()
                                cmd2.CommandText = "update p_Ev_Ahkam_Hogog set mablag=@mablag,date_ejra=@date_ejra where  sh_hokm=@sh_hokm      and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and  name_mazaya=@name_mazaya"
                                cmd2.Parameters.AddWithValue("@mablag", CStr(Val(DataGridView1.Rows(i).Cells(1).Value.ToString)))
                                cmd2.Parameters.AddWithValue("@date_ejra", Trim(DataGridView1.Rows(i).Cells(2).Value.ToString))
                                cmd2.Parameters.AddWithValue("@sh_hokm", Me.sh_hokm)
                                cmd2.Parameters.AddWithValue("@code_a", code_a)
                                cmd2.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd2.Parameters.AddWithValue("@code_b", code_b)
                                cmd2.Parameters.AddWithValue("@code_da", code_da)
                                cmd2.Parameters.AddWithValue("@code_dy", code_dy)
                                cmd2.Parameters.AddWithValue("@name_mazaya", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                                cmd2.ExecuteNonQuery()
                            Else
                                ' With no stored row, an insert happens only for a positive
                                ' amount, so a pasted 0 for a new name changes the grid cell but
                                ' writes nothing.
                                If Val(DataGridView1.Rows(i).Cells(1).Value.ToString) > 0 Then
                                    ' max_code supplies the olaviat of the new row, and the same
                                    ' value is written into column 3 below.
                                    Dim max_code1 As Integer = max_code()

                                    Dim cmd1 As New SqlCommand
                                    cmd1.Connection = ClsFunction.setcon()
                                    cmd1.CommandText = "insert into p_Ev_Ahkam_Hogog(code_p,sh_hokm,name_mazaya,mablag,date_ejra,olaviat,sabt,flag,code_estekhdam,code_makhfi    ,  code_a, code_sh, code_b, code_da, code_dy)values(@code_p,@sh_hokm,@name_mazaya,@mablag,@date_ejra,@olaviat,@sabt,@flag,@code_estekhdam,@code_makhfi     ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

                                    ' code_p comes from t1, and columns 4 and 5 of the grid row
                                    ' supply code_estekhdam and code_makhfi.
                                    cmd1.Parameters.AddWithValue("@code_p", Trim(t1.Text))
                                    cmd1.Parameters.AddWithValue("@sh_hokm", Me.sh_hokm)
                                    cmd1.Parameters.AddWithValue("@name_mazaya", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                                    cmd1.Parameters.AddWithValue("@mablag", Val(DataGridView1.Rows(i).Cells(1).Value.ToString))
                                    cmd1.Parameters.AddWithValue("@date_ejra", Trim(DataGridView1.Rows(i).Cells(2).Value.ToString))
                                    cmd1.Parameters.AddWithValue("@olaviat", max_code1)
                                    cmd1.Parameters.AddWithValue("@sabt", 0)
                                    cmd1.Parameters.AddWithValue("@flag", 0)
                                    cmd1.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView1.Rows(i).Cells(4).Value.ToString))
                                    cmd1.Parameters.AddWithValue("@code_makhfi", Val(DataGridView1.Rows(i).Cells(5).Value.ToString))

                                    cmd1.Parameters.AddWithValue("@code_a", code_a)
                                    cmd1.Parameters.AddWithValue("@code_sh", code_sh)
                                    cmd1.Parameters.AddWithValue("@code_b", code_b)
                                    cmd1.Parameters.AddWithValue("@code_da", code_da)
                                    cmd1.Parameters.AddWithValue("@code_dy", code_dy)
                                    cmd1.ExecuteNonQuery()
                                    ' Storing the new olaviat in column 3 makes a second match for
                                    ' the same name in this paste take the update branch instead
                                    ' of inserting again.
                                    DataGridView1.Rows(i).Cells(3).Value = max_code1
                                End If
                            End If
                        Catch ex As Exception
                            DataGridView1.Rows(i).Cells(1).Value = mablagGhabli
                            pasteFailed = True
                        End Try

                    End If

                Next
            Next
        End If
        Try
            ' The total in t4 is recomputed from the database rather than from the grid, so it
            ' reflects only the rows whose writes succeeded.
            t4.Text = objDbfunctions.FunQry("select sum(mablag) from p_Ev_Ahkam_Hogog  where code_p=N'" & Replace(Trim(Me.t1.Text), "'", "''") & "'      and   sh_hokm=N'" & Replace(Me.sh_hokm, "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.Int32)

        Catch ex As Exception
            ' Any failure of the sum query leaves t4 showing 0.
            t4.Text = 0
        End Try

        ' The success message appears whenever the paste gets this far with no failed write, even
        ' when the grid was empty or no name matched.
        If pasteFailed Then
            Pmsgbox.ShowMessage(1, "جایگذاری کامل انجام نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Pmsgbox.ShowMessage(1, "جایگذاری انجام شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

    End Sub

    ''' <summary>
    ''' Deletion works only while ToolStripButton10 is enabled and the user confirms.
    ''' </summary>
    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        If Me.ToolStripButton10.Enabled = False Then
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
            Exit Sub
        End If
        Try
            ' Commits any pending cell edit before the delete, ignoring any exception this raises.
            Me.DataGridView1.EndEdit()

        Catch ex As Exception

        End Try

        Try
            Dim cmdDel As New SqlCommand
            cmdDel.Connection = ClsFunction.setcon()
            ' Removes every p_Ev_Ahkam_Hogog row for this sh_hokm and the five codes; unlike the
            ' sum and print filters, code_p is not part of this condition.
            cmdDel.CommandText = "delete from p_Ev_Ahkam_Hogog  where  sh_hokm=@sh_hokm      and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
            cmdDel.Parameters.AddWithValue("@sh_hokm", Me.sh_hokm)
            cmdDel.Parameters.AddWithValue("@code_a", code_a)
            cmdDel.Parameters.AddWithValue("@code_sh", code_sh)
            cmdDel.Parameters.AddWithValue("@code_b", code_b)
            cmdDel.Parameters.AddWithValue("@code_da", code_da)
            cmdDel.Parameters.AddWithValue("@code_dy", code_dy)
            cmdDel.ExecuteNonQuery()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "حذف اطلاعات انجام نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' On a failed delete the FrmFlag entry and the grid are left untouched.
            Exit Sub
        End Try

        ' The FrmFlag entry is matched by this form's name, the current code_karbar, sh_hokm as
        ' code, salmali '0' and the five codes.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Replace(Me.Name.Trim, "'", "''") & "'  and   CodeKarbar =" & code_karbar & " and code =N'" & Replace(Trim(Me.sh_hokm), "'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        Me.t4.Clear()

        ' dg_show reloads the grid and set_sabt runs afterwards, so both reflect the now-empty
        ' record.
        dg_show()
        set_sabt()
        Try
            ' Puts the cursor on the amount column of the first row; when the grid is empty the
            ' resulting exception is ignored.
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(1)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Dim rep As New rep_hokmC1
        ' rep_set.seting prepares the report before any parameters are assigned.
        rep_set.seting(rep)

        Try
            rep.SetParameterValue("name_sh", name_shercat)
        Catch ex As Exception

        End Try

        Dim samat1 As String = ""
        Dim samat2 As String = ""
        Dim samat3 As String = ""
        Dim name1 As String = ""
        Dim name2 As String = ""
        Dim name3 As String = ""
        Dim dt As DataTable = New DataTable
        Dim date_as As String
        date_as = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & DateFunction.set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString & "/01"
        ' The signer lookups below use date_roze, keeping only amzakonadegan rows whose date_as to
        ' date_ta range contains it.
        date_as = date_roze

        ' Each of the three lookups takes the first row for one amzakonade value and fills one
        ' samat/name pair; if no row is found, the pair stays empty and prints blank.
        dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date_as & "' and date_ta>='" & date_as & "' and amzakonade=N'سوم'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            samat1 = Trim(dt.Rows(0)(0).ToString)
            name1 = Trim(dt.Rows(0)(1).ToString)
        End If
        dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date_as & "' and date_ta>='" & date_as & "' and amzakonade=N'دوم'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat2 = Trim(dt.Rows(0)(0).ToString)
            name2 = Trim(dt.Rows(0)(1).ToString)
        End If

        dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date_as & "' and date_ta>='" & date_as & "' and amzakonade=N'پنجم'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat3 = Trim(dt.Rows(0)(0).ToString)
            name3 = Trim(dt.Rows(0)(1).ToString)
        End If

        rep.SetParameterValue("samat1", samat1)
        rep.SetParameterValue("name1", name1)
        rep.SetParameterValue("samat2", samat2)
        rep.SetParameterValue("name2", name2)
        rep.SetParameterValue("samat3", samat3)
        rep.SetParameterValue("name3", name3)

        ' The report shows only rows with a positive mablag for the code_p in t1, this sh_hokm and
        ' the five codes; quotes in code_p and sh_hokm are doubled before concatenation.
        rep.RecordSelectionFormula = " {p_Ev_Ahkam_Hogog.mablag}>0 and {p_Ev_Ahkam_Hogog.code_p}='" & Replace(Trim(t1.Text), "'", "''") & "' and {p_Ev_Ahkam_Hogog.sh_hokm}='" & Replace(sh_hokm, "'", "''") & "'  and {p_Ev_Ahkam_Hogog.code_a}='" & code_a & "' and {p_Ev_Ahkam_Hogog.code_sh}='" & code_sh & "' and {p_Ev_Ahkam_Hogog.code_b}='" & code_b & "'  and {p_Ev_Ahkam_Hogog.code_da}='" & code_da & "'  and {p_Ev_Ahkam_Hogog.code_dy}='" & code_dy & "'    "
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        ' Opened modally, so this handler returns only after the viewer closes.
        Form_gozaresh.ShowDialog()

    End Sub

    Private Sub TextboxX_chekad2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Reformats the box with thousands separators whenever its text, with commas removed, is
    ''' numeric; typing 1234567 becomes 1,234,567.
    ''' </summary>
    Private Sub TextboxX_chekad2_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekad2.TextChanged
        If Not IsNumeric(Replace(Me.TextboxX_chekad2.Text, ",", "")) Then
            Exit Sub
        End If
        ' Assigning Text raises TextChanged again, but the second pass reformats the same number
        ' into the same text, so the recursion stops there; because the pattern has only # digits,
        ' a value of 0 formats to an empty box.
        Me.TextboxX_chekad2.Text = Format(CDec(Replace(Me.TextboxX_chekad2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Moves the caret to the end, since replacing Text would otherwise leave the caret at the
        ' start while the user is typing.
        Me.TextboxX_chekad2.SelectionStart = Len(Me.TextboxX_chekad2.Text)
    End Sub
End Class
