' Saves one item row in the kala table for the current codesalmali, then copies its name and unit
' into the tables that hold their own copies of them. sabt2 reformats the amount boxes and checks
' the required fields. It then confirms that the group exists in groh_kala and the unit exists in
' vahed_kala, and rejects a name already used by another item of the same group, all before asking
' the user to confirm. With no kala row for the entered code1/code2 it inserts one; otherwise it
' updates that row and rewrites name_k and the unit in the invoice, opening-stock, transfer and
' havala tables. Clicking a grid row sets load_row and calls enter1 to load that row's codes, and
' the key handlers limit what can be typed into the code and amount boxes.
Imports System.Data.SqlClient


Partial Public Class Form_tarif_kala_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every early Exit Sub leaves the database unchanged. All lookups share one adapter and one
    ''' DataSet, and each query fills its own named table in that DataSet.
    ''' </summary>
    Private Sub sabt2()



        ' Each amount has its thousands separators stripped, is parsed with Val and is written
        ' back with grouping and at most two decimals, e.g. "1234567.891" becomes "1,234,567.89".
        ' Val stops at the first non-numeric character, so "12a3" becomes 12. This runs before any
        ' check, so the boxes show the reformatted values even when the save is abandoned.
        TextBox14.Text = Format(Val(Replace(TextBox14.Text, ",", "")), "###,###,###,###,#.##")
        TextBox10.Text = Format(Val(Replace(TextBox10.Text, ",", "")), "###,###,###,###,#.##")
        TextBox11.Text = Format(Val(Replace(TextBox11.Text, ",", "")), "###,###,###,###,#.##")
        TextBox12.Text = Format(Val(Replace(TextBox12.Text, ",", "")), "###,###,###,###,#.##")
        ' Only TextBox4 through TextBox7 and the unit combo are required here. The amount boxes,
        ' TextBox8 and TextBox13 may be blank.
        If Trim(TextBox4.Text) = "" Or Trim(TextBox5.Text) = "" Or Trim(TextBox6.Text) = "" Or Trim(TextBox7.Text) = "" Or Trim(ComboBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نماید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ActiveControl = TextBox1
            Exit Sub
        End If

        ' The limit allows eleven integer digits plus two decimals: 99,999,999,999.99 passes and
        ' 100,000,000,000 fails. The text tested is the already rounded one, so 99999999999.999
        ' first becomes 100,000,000,000 and is rejected.
        If Val(Replace(TextBox14.Text, ",", "")) > 99999999999.99 Or Val(Replace(TextBox10.Text, ",", "")) > 99999999999.99 Or Val(Replace(TextBox11.Text, ",", "")) > 99999999999.99 Or Val(Replace(TextBox12.Text, ",", "")) > 99999999999.99 Then
            Pmsgbox.ShowMessage(1, "تعداد ارقام مبالغ وارده بیشتر از یازده رقم می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        Dim dv As DataView
        Dim indxdv As Integer
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' The group must match on both code and name within this codesalmali. An empty result
        ' leaves the DataView with no rows, so Find below returns -1 and the error branch runs.
        da.SelectCommand.CommandText = "SELECT * FROM groh_kala where code=@code and name=@name  and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code", TextBox5.Text)
        da.SelectCommand.Parameters.AddWithValue("@name", TextBox4.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text

        da.Fill(ds, "groh_kala")

        dv = New DataView(ds.Tables("groh_kala"))
        dv.Sort = "code"
        indxdv = dv.Find(TextBox5.Text)

        If indxdv < 0 Then
            Pmsgbox.ShowMessage(1, "گروه مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If

        ' A new SqlCommand is created because the previous one still carries @code and @name. The
        ' result goes into a second table, vahed_kala, in the same DataSet.
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT * FROM vahed_kala where name=@name  and salmali=@salmali"

        da.SelectCommand.Parameters.AddWithValue("@name", ComboBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)

        da.SelectCommand.CommandType = CommandType.Text
        Dim dv_v As DataView
        Dim indxdv_v As Integer
        da.Fill(ds, "vahed_kala")
        dv_v = New DataView(ds.Tables("vahed_kala"))

        dv_v.Sort = "name"
        ' The unit typed or picked in ComboBox1 must exist by exact name for this codesalmali;
        ' otherwise focus returns to the combo.
        indxdv_v = dv_v.Find(ComboBox1.Text)
        If indxdv_v < 0 Then
            Pmsgbox.ShowMessage(1, "واحد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox1.Focus()
            Exit Sub

        End If

        Dim dt_name As New DataTable
        ' Finds another item in the same group and codesalmali whose name2 equals TextBox6,
        ' excluding the item's own code2, so re-saving an item under its current name is allowed.
        ' The name is compared both in the form produced by ClsFunction.toPersianSQL and as a
        ' plain literal, with single quotes doubled. Example: saving item 12/5 with a name held by
        ' item 12/3 returns that row.
        dt_name = objDbfunctions.FunQry("select code1,code2 from kala  where (" & ClsFunction.toPersianSQL(" name2=N'" & Replace(TextBox6.Text, "'", "''") & "'  ") & " or  name2='" & Replace(TextBox6.Text, "'", "''") & "'  ) and salmali='" & Replace(codesalmali, "'", "''") & "' and (code1='" & Val(TextBox5.Text) & "' and  code2<>'" & Val(TextBox7.Text) & "' ) ", ClsFunction.DataType.DataTable)

        If dt_name.Rows.Count > 0 Then

            ' The clashing item's code1 and code2 are shown run together, the same composite form
            ' that code_k uses, e.g. "123" for 12/3.
            Pmsgbox.ShowMessage(1, "کالای فوق در کد " & Trim(dt_name.Rows(0)(0).ToString) & Trim(dt_name.Rows(0)(1).ToString) & " استفاده شده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            TextBox6.Focus()

            Exit Sub

        End If

        ' Nothing is written unless the user answers Yes. On No the form keeps its contents and
        ' the grid is not refreshed.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then


            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' Chooses between insert and update by loading the kala row keyed by code1, code2 and
            ' codesalmali into a third DataSet table.
            da.SelectCommand.CommandText = "SELECT * FROM kala where code1=@code1 and code2=@code2  and salmali=@salmali"

            da.SelectCommand.Parameters.AddWithValue("@code1", TextBox5.Text)
            da.SelectCommand.Parameters.AddWithValue("@code2", TextBox7.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)

            da.SelectCommand.CommandType = CommandType.Text
            Dim dv1 As DataView
            Dim indxdv1 As Integer
            da.Fill(ds, "kala")
            dv1 = New DataView(ds.Tables("kala"))

            dv1.Sort = "code2"
            indxdv1 = dv1.Find(Val(TextBox7.Text))
            ' indxdv1 is not changed between this test and the next If, so exactly one of the
            ' insert and update paths runs.
            If indxdv1 < 0 Then

                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = "insert into kala(code1,code2,name2,vahad,nogta_s,gimat1,gimat2,gimat3,gimat4,m_f,salmali,code_k,Noe)values(@code1,@code2,@name2,@vahad,@nogta_s,@gimat1,@gimat2,@gimat3,@gimat4,@m_f,@salmali,@code_k,@Noe)"

                cmd.Parameters.AddWithValue("@code1", Val(TextBox5.Text))
                If Trim(TextBox7.Text) = "" Then
                    cmd.Parameters.AddWithValue("@code2", max_code_moein)
                Else
                    cmd.Parameters.AddWithValue("@code2", TextBox7.Text)
                End If

                cmd.Parameters.AddWithValue("@name2", TextBox6.Text)
                cmd.Parameters.AddWithValue("@vahad", ComboBox1.Text)
                cmd.Parameters.AddWithValue("@nogta_s", TextBox8.Text)
                cmd.Parameters.AddWithValue("@gimat1", TextBox10.Text)
                cmd.Parameters.AddWithValue("@gimat2", TextBox11.Text)
                cmd.Parameters.AddWithValue("@gimat3", TextBox12.Text)
                cmd.Parameters.AddWithValue("@gimat4", TextBox14.Text)
                cmd.Parameters.AddWithValue("@m_f", TextBox13.Text)
                ' The stored salmali comes from Form_main.TextBox5, while every lookup here uses
                ' codesalmali. The new row is found again by later lookups only when the two hold
                ' the same value.
                cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                ' code_k is the trimmed group code followed by the trimmed item code, e.g. "12"
                ' and "5" give "125". The update path matches the copy tables on this key.
                cmd.Parameters.AddWithValue("@code_k", Trim(TextBox5.Text) & Trim(TextBox7.Text))
                ' Noe stores the combo's SelectedIndex, so -1 is stored when nothing is selected.
                cmd.Parameters.AddWithValue("@Noe", ComboBox3.SelectedIndex)


                cmd.ExecuteNonQuery()
            End If

            If indxdv1 >= 0 Then


                ' Before the item's name is rewritten, the name_k column of each copy table is set
                ' to nvarchar(100) NULL, so names up to 100 characters fit. These statements run
                ' on every update of an existing item.
                objDbfunctions.FunQry(" ALTER TABLE [dbo].[factor_kharid2]  ALTER COLUMN [name_k] [nvarchar](100) NULL ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE [dbo].[factor_b_kharid2]  ALTER COLUMN [name_k] [nvarchar](100) NULL ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE [dbo].[factor_b_forosh2]  ALTER COLUMN [name_k] [nvarchar](100) NULL ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE [dbo].[factor_forosh2]  ALTER COLUMN [name_k] [nvarchar](100) NULL ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE [dbo].[mojode_aval_dore]  ALTER COLUMN [name_k] [nvarchar](100) NULL ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE [dbo].[entegal_anbar]  ALTER COLUMN [name_k] [nvarchar](100) NULL ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE [dbo].[havala_masraf_dakhali2]  ALTER COLUMN [name_k] [nvarchar](100) NULL ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE [dbo].[mojode_aval_dore_amval_vahedha]  ALTER COLUMN [name_k] [nvarchar](100) NULL ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" ALTER TABLE [dbo].[mojode_aval_dore_amval]  ALTER COLUMN [name_k] [nvarchar](100) NULL ", ClsFunction.DataType.DataTable)

                Dim cmd_U As New SqlCommand
                cmd_U.Connection = Form_voroda.con
                ' code1 appears in both SET and WHERE with the same value, so the update never
                ' moves the row to another group. It only rewrites the fields of the row that the
                ' lookup found.
                cmd_U.CommandText = " update kala set Noe=@Noe,code1=@code1,vahad=@vahad,nogta_s=@nogta_s,gimat1=@gimat1,gimat2=@gimat2,gimat3=@gimat3,gimat4=@gimat4,m_f=@m_f,code_k=@code_k,name2=@name2 where code2=@code2 and code1=@code1 and salmali=@salmali "
                cmd_U.CommandType = CommandType.Text
                cmd_U.Parameters.AddWithValue("@Noe", ComboBox3.SelectedIndex)
                ' Here both codes are sent as numbers from Val, unlike the text used in the
                ' lookup; e.g. "05" is sent as 5.
                cmd_U.Parameters.AddWithValue("@code1", Val(TextBox5.Text))
                cmd_U.Parameters.AddWithValue("@code2", Val(TextBox7.Text))
                cmd_U.Parameters.AddWithValue("@vahad", Trim(ComboBox1.Text))
                cmd_U.Parameters.AddWithValue("@nogta_s", Trim(TextBox8.Text))
                cmd_U.Parameters.AddWithValue("@gimat1", Trim(TextBox10.Text))
                cmd_U.Parameters.AddWithValue("@gimat2", Trim(TextBox11.Text))
                cmd_U.Parameters.AddWithValue("@gimat3", Trim(TextBox12.Text))
                cmd_U.Parameters.AddWithValue("@gimat4", TextBox14.Text)
                cmd_U.Parameters.AddWithValue("@m_f", Trim(TextBox13.Text))
                cmd_U.Parameters.AddWithValue("@code_k", Trim(TextBox5.Text) & Trim(TextBox7.Text))
                cmd_U.Parameters.AddWithValue("@name2", TextBox6.Text)
                cmd_U.Parameters.AddWithValue("@salmali", codesalmali)
                cmd_U.ExecuteNonQuery()

                ' cmd_U is reused and keeps every parameter added above, including @name2 and
                ' @code_k. Only @vahad_k is new, so each factor_kharid2 line with this code_k gets
                ' the new name and unit.
                cmd_U.CommandText = " update factor_kharid2 set name_k=@name2,vahad_k=@vahad_k where    code_k=@code_k "
                cmd_U.CommandType = CommandType.Text

                cmd_U.Parameters.AddWithValue("@vahad_k", ComboBox1.Text)

                cmd_U.ExecuteNonQuery()

                ' Each remaining table gets its own command, so its @name_k and @vahad parameters
                ' don't collide with those already on cmd_U.
                Dim cmd_uf4 As New SqlCommand
                cmd_uf4.Connection = Form_voroda.con
                cmd_uf4.CommandText = " update factor_b_kharid2 set name_k=@name_k,vahad=@vahad where    code_k=@code_k"
                cmd_uf4.CommandType = CommandType.Text
                cmd_uf4.Parameters.AddWithValue("@vahad", ComboBox1.Text)
                cmd_uf4.Parameters.AddWithValue("@name_k", TextBox6.Text)
                cmd_uf4.Parameters.AddWithValue("@code_k", Trim(TextBox5.Text) & Trim(TextBox7.Text))


                cmd_uf4.ExecuteNonQuery()

                Dim cmd_uf1 As New SqlCommand
                cmd_uf1.Connection = Form_voroda.con
                cmd_uf1.CommandText = " update factor_forosh2 set name_k=@name_k,vahad=@vahad where    code_k=@code_k"
                cmd_uf1.CommandType = CommandType.Text
                cmd_uf1.Parameters.AddWithValue("@vahad", ComboBox1.Text)
                cmd_uf1.Parameters.AddWithValue("@name_k", TextBox6.Text)
                cmd_uf1.Parameters.AddWithValue("@code_k", Trim(TextBox5.Text) & Trim(TextBox7.Text))


                cmd_uf1.ExecuteNonQuery()

                Dim cmd_uf2 As New SqlCommand
                cmd_uf2.Connection = Form_voroda.con
                ' This table is matched on the numeric value of the concatenated codes, written
                ' into the SQL text. For example, "012" and "5" give "0125", which Val turns into
                ' 125.
                cmd_uf2.CommandText = " update factor_b_forosh2 set name_k=@name_k,vahad=@vahad where    code_k=" & Val(Trim(TextBox5.Text) & Trim(TextBox7.Text)) & ""
                cmd_uf2.CommandType = CommandType.Text
                cmd_uf2.Parameters.AddWithValue("@vahad", ComboBox1.Text)
                cmd_uf2.Parameters.AddWithValue("@name_k", TextBox6.Text)


                cmd_uf2.ExecuteNonQuery()

                Dim cmd_uf As New SqlCommand
                cmd_uf.Connection = Form_voroda.con
                ' The opening-stock table keeps group and item codes in separate columns, so it is
                ' matched on Val of each code instead of the concatenated key.
                cmd_uf.CommandText = " update mojode_aval_dore set name_k=@name_k,vahad=@vahad where   code_k_g=" & Val(Trim(TextBox5.Text)) & " and code_k_k=" & Val(Trim(TextBox7.Text)) & " "
                cmd_uf.CommandType = CommandType.Text
                cmd_uf.Parameters.AddWithValue("@vahad", ComboBox1.Text)
                cmd_uf.Parameters.AddWithValue("@name_k", TextBox6.Text)
                cmd_uf.ExecuteNonQuery()

                Dim cmd_u_ent As New SqlCommand
                cmd_u_ent.Connection = Form_voroda.con
                ' entegal_anbar is matched the same way as factor_b_forosh2, on Val of the
                ' concatenated codes.
                cmd_u_ent.CommandText = " update entegal_anbar set name_k=@name_k,vahad=@vahad where    code_k=" & Val(Trim(TextBox5.Text) & Trim(TextBox7.Text)) & ""
                cmd_u_ent.CommandType = CommandType.Text
                cmd_u_ent.Parameters.AddWithValue("@vahad", ComboBox1.Text)
                cmd_u_ent.Parameters.AddWithValue("@name_k", TextBox6.Text)
                cmd_u_ent.ExecuteNonQuery()

                Dim cmd_u_havale As New SqlCommand
                cmd_u_havale.Connection = Form_voroda.con
                cmd_u_havale.CommandText = " update havala_masraf_dakhali2 set name_k=@name_k,vahad=@vahad where    code_k=" & Val(Trim(TextBox5.Text) & Trim(TextBox7.Text)) & ""
                cmd_u_havale.CommandType = CommandType.Text
                cmd_u_havale.Parameters.AddWithValue("@vahad", ComboBox1.Text)
                cmd_u_havale.Parameters.AddWithValue("@name_k", TextBox6.Text)
                cmd_u_havale.ExecuteNonQuery()


                Dim cmd_U2 As New SqlCommand
                cmd_U2.Connection = Form_voroda.con
                ' Both mojode_aval_dore_amval tables also split the codes, matching the pattern
                ' used for mojode_aval_dore.
                cmd_U2.CommandText = " update mojode_aval_dore_amval set name_k=@name_k,vahad=@vahad where   code_k_g=" & Val(Trim(TextBox5.Text)) & " and code_k_k=" & Val(Trim(TextBox7.Text)) & " "
                cmd_U2.CommandType = CommandType.Text
                cmd_U2.Parameters.AddWithValue("@vahad", ComboBox1.Text)
                cmd_U2.Parameters.AddWithValue("@name_k", TextBox6.Text)
                cmd_U2.ExecuteNonQuery()

                Dim cmd_U3 As New SqlCommand
                cmd_U3.Connection = Form_voroda.con
                cmd_U3.CommandText = " update mojode_aval_dore_amval_vahedha set name_k=@name_k,vahad=@vahad where   code_k_g=" & Val(Trim(TextBox5.Text)) & " and code_k_k=" & Val(Trim(TextBox7.Text)) & " "
                cmd_U3.CommandType = CommandType.Text
                cmd_U3.Parameters.AddWithValue("@vahad", ComboBox1.Text)
                cmd_U3.Parameters.AddWithValue("@name_k", TextBox6.Text)
                cmd_U3.ExecuteNonQuery()


            End If
            ' After either path, db_show refreshes the grid and ne2 runs before focus returns to
            ' the name box. ds is dropped because its three tables are no longer needed.
            db_show()
            ne2()
            TextBox6.Focus()
            ds = Nothing
        End If

    End Sub

    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress

        ' Only digits and Backspace reach TextBox5. Any other key is replaced by Chr(0), which the
        ' TextBox ignores, so the group code stays numeric for the Val calls in sabt2.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> Chr(Keys.Back) Then
            e.KeyChar = Chr(0)
        End If

    End Sub
    ''' <summary>
    ''' Copies the group and item codes of the clicked grid row into TextBox5 and TextBox7. It runs
    ''' only while load_row = 1. Any failure, such as no matching kala row, is caught and leaves the boxes
    ''' as they were.
    ''' </summary>
    Private Sub enter1()

        Try

            If load_row = 1 Then


                Dim da As New SqlDataAdapter
                Dim ds As New DataSet


                da.SelectCommand = New SqlCommand
                da.SelectCommand.Connection = Form_voroda.con
                da.SelectCommand.CommandText = "SELECT * FROM kala where code1=@code1 and code2=@code2  and salmali=@salmali"

                ' Grid cells 0 and 2 of the current row supply code1 and code2 for the lookup.
                da.SelectCommand.Parameters.AddWithValue("@code1", DataGridView2.CurrentRow.Cells(0).Value)
                da.SelectCommand.Parameters.AddWithValue("@code2", DataGridView2.CurrentRow.Cells(2).Value)
                da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                da.SelectCommand.CommandType = CommandType.Text


                da.Fill(ds, "kala")

                ' The first two columns of kala are read by position as code1 and code2, so the
                ' column order of kala decides what lands in the boxes.
                TextBox5.Text = Trim(ds.Tables("kala").Rows(0).Item(0))
                TextBox7.Text = Trim(ds.Tables("kala").Rows(0).Item(1))
                DataGridView2.CurrentRow.Selected = True
                ActiveControl = DataGridView2


                ds = Nothing

                load_row = 1
            End If

        Catch ex As Exception
        End Try

    End Sub

    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
    End Sub

    Private Sub Form7_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Resetting load_row stops enter1 from loading a row until the grid is clicked again.
        load_row = 0
        Dim f6 = ""
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        ' enter1 does nothing unless load_row is 1, so it must be set before the call. The close
        ' handler sets it back to 0.
        load_row = 1
        enter1()
    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
    End Sub

    Private Sub TextBox14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14.TextChanged

    End Sub

    Private Sub TextBox12_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress


        ' Besides digits and Backspace, the comma is let through so users can type grouped
        ' amounts; sabt2 strips commas before Val. Chr(Keys.Delete) is character 46, the period,
        ' so a decimal point also gets through.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> Chr(Keys.Delete) And e.KeyChar <> Chr(Keys.Back) And e.KeyChar <> "," Then
            e.KeyChar = Chr(0)

        End If

    End Sub

    Private Sub TextBox14_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox14.KeyPress

        ' TextBox14 accepts the same characters as TextBox12: digits, Backspace, comma and period.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> Chr(Keys.Delete) And e.KeyChar <> Chr(Keys.Back) And e.KeyChar <> "," Then
            e.KeyChar = Chr(0)

        End If
    End Sub

    Private Sub TextBox14_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox14.KeyDown

        ' Up moves focus back to TextBox12. Enter or Down moves on to TextBox13.
        If e.KeyCode = Keys.Up Then
            ActiveControl = TextBox12

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ActiveControl = TextBox13

            ' Uses the same pattern as sabt2, so leaving the box shows the amount grouped; e.g.
            ' "2500000" becomes "2,500,000".
            TextBox14.Text = Format(Val(Replace(TextBox14.Text, ",", "")), "###,###,###,###,#.##")

        End If

    End Sub

End Class
