' Saves country and province records typed into the form, country rows into p_keshvar and province
' rows into p_ostan. Each save follows the same path: check required fields, look for a duplicate
' while leaving out the record's own code, ask for confirmation, repeat the duplicate lookups,
' then insert or update depending on whether the code already exists. After a successful write,
' the matching FrmFlag row for this form, user and context codes is deleted, the section is reset,
' and the grid selection moves to its last row. Both methods share the dt field for every lookup.
Partial Public Class A_Frm_Shahr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Country code, name and prefix are in fields 1, 3 and 2. Province code and name are in fields
    ''' 4 and 5, and field 10 holds the province's country code. Field 8 is only given focus in
    ''' sabt_ostan.
    ''' </summary>
    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll8 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_chekadAll10 As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Reused by every lookup in both methods, and each query overwrites it. Its rows are read only
    ''' right after the query that filled them.
    ''' </summary>
    Dim dt As DataTable

    ''' <summary>
    ''' Saves the country in fields 1–3, and only the name is required. An empty or new code leads
    ''' to an insert, and an existing code leads to an update of that row.
    ''' </summary>
    Private Sub sabt_keshvar()

        If Not (Trim(TextboxX_chekadAll3.Text) = "") Then
            ' The code_keshvar <> filter leaves out the record being edited, so re-saving code 7
            ' with its own prefix finds no clash. Val of an empty field is 0, so a new record is
            ' compared against every row except code 0.
            dt = objDbfunctions.FunQry("SELECT pish_shomare_keshvar FROM p_keshvar where pish_shomare_keshvar ='" & Replace(Trim(TextboxX_chekadAll2.Text), "'", "''") & "' and code_keshvar <> '" & Val(TextboxX_chekadAll1.Text) & "' ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "شماره مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll2.Focus()
            Else
                dt = objDbfunctions.FunQry("SELECT name_keshvar FROM p_keshvar where name_keshvar =N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and code_keshvar <> '" & Val(TextboxX_chekadAll1.Text) & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "کشور مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextboxX_chekadAll3.Focus()
                    Exit Sub
                End If

                ' Only a No answer stops the save, and nothing has been written at that point.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

                ' The name and prefix lookups run again after the dialog because the user may take
                ' any amount of time to answer. A row saved in the meantime is caught here and not
                ' by the earlier checks.
                dt = objDbfunctions.FunQry("SELECT name_keshvar FROM p_keshvar where name_keshvar =N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and code_keshvar <> '" & Val(TextboxX_chekadAll1.Text) & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "کشور مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextboxX_chekadAll3.Focus()
                    Exit Sub
                End If

                dt = objDbfunctions.FunQry("SELECT pish_shomare_keshvar FROM p_keshvar where pish_shomare_keshvar ='" & Replace(Trim(TextboxX_chekadAll2.Text), "'", "''") & "' and code_keshvar <> '" & Val(TextboxX_chekadAll1.Text) & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "شماره مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextboxX_chekadAll2.Focus()
                    Exit Sub
                End If

                ' Starts as the typed code. It is replaced below only when the field is blank, so
                ' the insert and the success message use the same value.
                Dim max As Integer = Val(TextboxX_chekadAll1.Text)

                dt = objDbfunctions.FunQry("SELECT code_keshvar FROM p_keshvar where code_keshvar ='" & Val(TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon()

                ' When no row has the typed code, the record is inserted. For example, a typed 12
                ' with no row 12 inserts code 12, and a blank field, read as 0 with no row 0,
                ' inserts the code that max_code_keshvar returns.
                If dt.Rows.Count < 1 Then
                    If Trim(TextboxX_chekadAll1.Text) = "" Then
                        max = max_code_keshvar()
                    End If
                    cmd.CommandText = "insert into p_keshvar (code_keshvar,name_keshvar,pish_shomare_keshvar,sabt,flag)values(@code_keshvar,@name_keshvar,@pish_shomare_keshvar,@sabt,@flag)"
                    cmd.Parameters.AddWithValue("@code_keshvar", max)
                Else
                    ' The key comes from the field through Val, and the code column itself is not
                    ' changed. That is why @code_keshvar is added only on the insert branch.
                    cmd.CommandText = " update p_keshvar set flag=@flag,name_keshvar=@name_keshvar,pish_shomare_keshvar=@pish_shomare_keshvar,sabt=@sabt where code_keshvar='" & Val(TextboxX_chekadAll1.Text) & "'"

                End If

                cmd.Parameters.AddWithValue("@name_keshvar", Trim(TextboxX_chekadAll3.Text))
                cmd.Parameters.AddWithValue("@pish_shomare_keshvar", Trim(TextboxX_chekadAll2.Text))
                ' Every save, insert or update, writes sabt as 1 and flag as 0.
                cmd.Parameters.AddWithValue("@sabt", 1)
                cmd.Parameters.AddWithValue("@flag", 0)

                Try
                    ' This statement and the lock release share one Try. If the save throws, the
                    ' lock row is left in place and the error is shown instead of the refresh.
                    cmd.ExecuteNonQuery()


                    ' The "_1" suffix ties the FrmFlag row to the country section, and the code is
                    ' matched through Val. A blank field therefore matches code 0, not the newly
                    ' assigned max.
                    objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar =" & code_karbar & " and code =" & Val(TextboxX_chekadAll1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try

                ' Shown only when the code was assigned automatically, so the user learns the
                ' number the record received.
                If Trim(TextboxX_chekadAll1.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & max & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

                reset_keshvar()
                Try
                    ' With an empty grid, Rows.Count - 1 is -1 and the indexer throws. The empty
                    ' Catch skips setting the selection in that case.
                    DataGridView2.CurrentCell = DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(0)
                    DataGridView2.CurrentCell.Selected = False


                Catch ex As Exception
                End Try
            End If
        Else
            ' A blank country name ends the save before any database access.
            Pmsgbox.ShowMessage(1, "لطفا نام کشور را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll3.Focus()
            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Saves the province in fields 4 and 5 under the country code in field 10. It checks the
    ''' country code, then TextBoxX11, then the province name, each in turn, with an error for
    ''' whichever is blank first.
    ''' </summary>
    Private Sub sabt_ostan()
        If Not (Trim(TextboxX_chekadAll10.Text) = "") Then

            If Not (Trim(TextBoxX11.Text) = "") Then

                If Not (Trim(TextboxX_chekadAll5.Text) = "") Then
                    ' Duplicate names are checked only within the same country, so two countries
                    ' may each have a province with the same name. The province's own code is left
                    ' out, as in the country save.
                    dt = objDbfunctions.FunQry("SELECT name_ostan FROM p_ostan where code_keshvar ='" & Val(TextboxX_chekadAll10.Text) & "' and name_ostan = N'" & Replace(Trim(TextboxX_chekadAll5.Text), "'", "''") & "' and code_ostan <> '" & Val(TextboxX_chekadAll4.Text) & "' ", ClsFunction.DataType.DataTable)

                    If dt.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "استان مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextboxX_chekadAll5.Focus()
                        Exit Sub
                    End If


                    ' Confirms the parent country row still exists before asking the user. A
                    ' missing row ends the save.
                    dt = objDbfunctions.FunQry("SELECT code_keshvar FROM p_keshvar where code_keshvar ='" & Val(TextboxX_chekadAll10.Text) & "'", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "کشور مورد نظر توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextboxX_chekadAll8.Focus()
                        Exit Sub
                    End If


                    If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub


                    ' Repeats the name check after the confirmation dialog, for the same reason as
                    ' in the country save.
                    dt = objDbfunctions.FunQry("SELECT name_ostan FROM p_ostan where code_keshvar ='" & Val(TextboxX_chekadAll10.Text) & "' and name_ostan = N'" & Replace(Trim(TextboxX_chekadAll5.Text), "'", "''") & "' and code_ostan <> '" & Val(TextboxX_chekadAll4.Text) & "' ", ClsFunction.DataType.DataTable)

                    If dt.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "استان مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextboxX_chekadAll5.Focus()
                        Exit Sub
                    End If

                    Dim max As Integer = Val(TextboxX_chekadAll4.Text)

                    ' A province is identified by the pair of province code and country code. Code
                    ' 3 under country 1 and code 3 under country 2 are separate rows.
                    dt = objDbfunctions.FunQry("SELECT code_ostan FROM p_ostan where code_ostan ='" & Val(TextboxX_chekadAll4.Text) & "' and code_keshvar = '" & Val(TextboxX_chekadAll10.Text) & "' ", ClsFunction.DataType.DataTable)

                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = ClsFunction.setcon()
                    If dt.Rows.Count < 1 Then
                        If Trim(TextboxX_chekadAll4.Text) = "" Then
                            max = max_code_ostan()
                        End If
                        cmd.CommandText = "insert into p_ostan (code_keshvar,code_ostan,name_ostan,sabt,flag)values(@code_keshvar,@code_ostan,@name_ostan,@sabt,@flag)"
                        ' Only an insert sets the country. An update keeps the row's existing
                        ' country and code and changes only the name and the fixed flags.
                        cmd.Parameters.AddWithValue("@code_keshvar", Val(TextboxX_chekadAll10.Text))

                        cmd.Parameters.AddWithValue("@code_ostan", max)
                    Else
                        cmd.CommandText = " update p_ostan set flag=@flag,name_ostan=@name_ostan,sabt=@sabt where code_ostan='" & Val(TextboxX_chekadAll4.Text) & "' and code_keshvar = '" & Val(TextboxX_chekadAll10.Text) & "' "

                    End If


                    cmd.Parameters.AddWithValue("@name_ostan", Trim(TextboxX_chekadAll5.Text))
                    cmd.Parameters.AddWithValue("@sabt", 1)
                    cmd.Parameters.AddWithValue("@flag", 0)
                    Try
                        cmd.ExecuteNonQuery()
                        ' Uses the "_2" suffix and the province code, so only the province
                        ' section's FrmFlag row is deleted.
                        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar =" & code_karbar & " and code =" & Val(TextboxX_chekadAll4.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    Catch ex As SqlClient.SqlException
                        ' The match relies on the exact server message text, including the
                        ' constraint, database, table and column names. Any other SqlException
                        ' is shown as it is and ends the save.
                        If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_ostan_p_keshvar'. The conflict occurred in database 'Chekad', table 'p_keshvar', column 'code_keshvar'.") Then
                            Pmsgbox.ShowMessage(1, "کشور فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextboxX_chekadAll10.Focus()
                            Exit Sub
                        End If
                        ' Any SqlException that does not match the text above ends here. This
                        ' Catch handles only SqlException, so other exception types leave the
                        ' method unhandled.
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try

                    If Trim(TextboxX_chekadAll4.Text) = "" Then
                        Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & max & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If


                    reset_ostan()
                    Try
                        ' Same last-row selection as the country grid. The empty Catch covers an
                        ' empty grid.
                        DataGridView3.CurrentCell = DataGridView3.Rows(DataGridView3.Rows.Count - 1).Cells(0)
                        DataGridView3.CurrentCell.Selected = False

                    Catch ex As Exception
                    End Try
                Else
                    Pmsgbox.ShowMessage(1, "لطفا نام استان را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextboxX_chekadAll5.Focus()
                    Exit Sub

                End If
            Else
                ' Reached when field 10 has text but TextBoxX11 is blank. The message shows the
                ' code as Val reads it.
                Pmsgbox.ShowMessage(1, "کد کشور " & Val(TextboxX_chekadAll10.Text) & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll10.Focus()
            End If
        Else
            Pmsgbox.ShowMessage(1, "لطفا کد کشور را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll10.Focus()

        End If
    End Sub

End Class
