' Edits hasab_moein rows. Each row is keyed by a parent code from hasab_kol (TextBox14) and a
' child code (TextBox11), and every query is filtered by codesalmali. Typing a parent code fires
' TextBox14_TextChanged, which clears the child fields and puts the parent's name in TextBox13.
' db_show fills DataGridView2 from a join of hasab_moein and hasab_kol. sabt2 validates the input,
' rejects pairs listed in pish_farz, asks for confirmation, then inserts a new row or updates the
' existing one and copies the new name into four invoice tables before calling db_show to refresh.
' All commands use the shared Form_voroda.con, which ExecuteNonQuery needs already open.
Imports System.Data.SqlClient
Partial Public Class Form_tarif_hasab_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the current form. The checks run in order and each failure ends the save with a
    ''' message: required fields, the price option in ComboBox1, the pish_farz reservation, the
    ''' parent code's existence, and the user's confirmation. A duplicate name only warns and does
    ''' not stop the save.
    ''' </summary>
    Private Sub sabt2()
        ' TextBox14 is the parent code, TextBox13 the parent name, TextBox4 the child name and
        ' TextBox11 the child code. A whitespace-only value passes this test because it is not
        ' trimmed here.
        If TextBox14.Text = "" Or TextBox13.Text = "" Or TextBox4.Text = "" Or TextBox11.Text = "" Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نماید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Focus returns to the child name box with its text selected, so the user can retype
            ' it at once.
            ActiveControl = TextBox4
            TextBox4.SelectAll()

        Else
            ' ComboBox1 must be blank or one of four fixed option texts. Each text is listed in
            ' two spellings that differ only in the yeh character, so input from either keyboard
            ' layout is accepted. Any other text falls to the error on the last Else.
            If Trim(ComboBox1.Text) = "" Or Trim(ComboBox1.Text) = "قيمت اول" Or Trim(ComboBox1.Text) = "قيمت دوم" Or Trim(ComboBox1.Text) = "قيمت سوم" Or Trim(ComboBox1.Text) = "قيمت چهارم" Or Trim(ComboBox1.Text) = "" Or Trim(ComboBox1.Text) = "قیمت اول" Or Trim(ComboBox1.Text) = "قیمت دوم" Or Trim(ComboBox1.Text) = "قیمت سوم" Or Trim(ComboBox1.Text) = "قیمت چهارم" Then
                Dim da As New SqlDataAdapter
                Dim ds As New DataSet

                da.SelectCommand = New SqlCommand
                ' The adapter is reused for several lookups in this method, so later fills add
                ' tables to the same ds.
                da.SelectCommand.Connection = Form_voroda.con
                '------------------------------------------------------------------------------------------------------------
                da.SelectCommand.CommandText = "SELECT code1,code2 FROm pish_farz   where code2=@code2 " & _
                                                  "and code1=@code1 and salmali='" & codesalmali & "' and code1 <> '101' and code1 <> '103'"
                ' The parent and child codes go in as parameters, while codesalmali is
                ' concatenated into the text. Rows whose code1 is 101 or 103 are excluded by the
                ' query, so those parents are never blocked here.
                da.SelectCommand.Parameters.AddWithValue("@code2", Me.TextBox11.Text)
                da.SelectCommand.Parameters.AddWithValue("@code1", Me.TextBox14.Text)

                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "pish_farz")

                ' Any match means this parent/child pair is reserved as a default entry, so it
                ' cannot be saved from this form.
                If ds.Tables("pish_farz").Rows.Count > 0 Then

                    Pmsgbox.ShowMessage(1, "کد معین فوق برای مقادیر پیش فرض استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Else
                    '-----------------------------------------------------------------------------
                    da.SelectCommand.CommandText = "SELECT * FROM hasab_kol where id='1' or code=@code and name=@name and salmali='" & codesalmali & "'"

                    ' These parameters are added to the same command, so @code1 and @code2 from
                    ' the previous lookup stay attached but are not used by this text.
                    da.SelectCommand.Parameters.AddWithValue("@code", Me.TextBox14.Text)
                    da.SelectCommand.Parameters.AddWithValue("@name", Me.TextBox13.Text)
                    da.SelectCommand.CommandType = CommandType.Text

                    da.Fill(ds, "hasab_kol")
                    Dim dv As New DataView(ds.Tables("hasab_kol"))
                    ' Sorting on code is required because DataView.Find searches the sort key. It
                    ' returns the row index, or -1 when no row has that code.
                    dv.Sort = "code"
                    '----------------------------------------------------------------------------------

                    Dim t1 As Integer = dv.Find(Me.TextBox14.Text)

                    ' A negative index means the parent code typed in TextBox14 has no hasab_kol
                    ' row, so nothing is saved.
                    If t1 < 0 Then

                        Pmsgbox.ShowMessage(1, "حساب کل مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    Else

                        Dim dtdetail As New DataTable

                        ' Looks for another hasab_moein row with the same child name. Single
                        ' quotes are doubled so a name like O'Neil stays a literal. The name is
                        ' compared both through ClsFunction.toPersianSQL with an N prefix and as
                        ' typed. The row being edited is excluded when either code differs from
                        ' the current pair.
                        dtdetail = objDbfunctions.FunQry("select code1,code2 from hasab_moein  where (" & ClsFunction.toPersianSQL(" name2=N'" & Replace(Me.TextBox4.Text, "'", "''") & "'  ") & "" & " or  " & "name2='" & Replace(Me.TextBox4.Text, "'", "''") & "'  " & ") and salmali='" & codesalmali & "' and (code1<>'" & Val(Me.TextBox14.Text) & "' or code2<>'" & Val(Me.TextBox11.Text) & "' ) ", ClsFunction.DataType.DataTable)

                        ' This only informs the user. The save continues to the confirmation below
                        ' whether or not a duplicate was found.
                        If dtdetail.Rows.Count > 0 Then

                            ' The reported code is the two stored codes joined, so code1 104 and
                            ' code2 12 show as 10412.
                            Pmsgbox.ShowMessage(1, "حساب  فوق در کد " & Trim(dtdetail.Rows(0)(0).ToString) & Trim(dtdetail.Rows(0)(1).ToString) & " استفاده شده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End If

                        '-----------------------------------------------------------------------------
                        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                            ' A fresh SqlCommand starts with an empty parameter collection, so the
                            ' @code1/@code2/@code/@name values left on the earlier command do not
                            ' carry over.
                            da.SelectCommand = New SqlCommand
                            da.SelectCommand.Connection = Form_voroda.con
                            da.SelectCommand.CommandText = "SELECT * FROM hasab_moein where code1=@code1 and code2=@code2 and salmali='" & codesalmali & "'"

                            da.SelectCommand.Parameters.AddWithValue("@code1", Me.TextBox14.Text)
                            da.SelectCommand.Parameters.AddWithValue("@code2", Me.TextBox11.Text)

                            da.SelectCommand.CommandType = CommandType.Text

                            ' Loads any existing row for the pair. Its presence, found through
                            ' dv2, decides between insert and update.
                            da.Fill(ds, "hasab_moein")
                            Dim dv2 As New DataView(ds.Tables("hasab_moein"))
                            dv2.Sort = "code2"
                            '----------------------------------------------------------------------------------

                            Dim t2 As Integer = dv2.Find(Me.TextBox11.Text)
                            '-----------------------------------------------------------------------
                            If t2 < 0 Then
                                ' No row exists for the pair, so a new one is inserted with every
                                ' form field.
                                Dim com As New SqlCommand
                                com.Connection = Form_voroda.con
                                com.CommandText = "insert into hasab_moein(code1,code2,name2,tel,fax,mob,gofl,address,mablage_at,mablage_as,darsad,gimat,salmali,code_bazaryab,name1,name_bazaryab,code_h)" & _
                                                "values(@code1,@code2,@name2,@tel,@fax,@mob,@gofl,@address,@mablage_at,@mablage_as,@darsad,@gimat,@salmali,@code_bazaryab,@name1,@name_bazaryab,@code_h)"
                                ' code1 is stored as Val of the text, so "0104" is saved as 104.
                                com.Parameters.AddWithValue("@code1", Val(Me.TextBox14.Text))
                                ' A child code made only of spaces passes the emptiness check in
                                ' the first If but trims to "" here, so max_moein supplies the
                                ' code instead.
                                If Trim(Me.TextBox11.Text) = "" Then
                                    com.Parameters.AddWithValue("@code2", max_moein())
                                Else
                                    com.Parameters.AddWithValue("@code2", Me.TextBox11.Text)
                                End If
                                com.Parameters.AddWithValue("@name2", Me.TextBox4.Text)
                                com.Parameters.AddWithValue("@tel", Me.TextBox6.Text)
                                com.Parameters.AddWithValue("@fax", Me.TextBox5.Text)
                                com.Parameters.AddWithValue("@mob", Me.TextBox8.Text)
                                ' gofl stores whether RadioButton1 is checked, as a boolean.
                                com.Parameters.AddWithValue("@gofl", Me.RadioButton1.Checked)
                                com.Parameters.AddWithValue("@address", Me.TextBox7.Text)
                                com.Parameters.AddWithValue("@mablage_at", Me.TextBox10.Text)
                                com.Parameters.AddWithValue("@mablage_as", Me.TextBox9.Text)
                                com.Parameters.AddWithValue("@darsad", Me.TextBox12.Text)
                                com.Parameters.AddWithValue("@gimat", Me.ComboBox1.Text)
                                ' The insert takes salmali from Form_main.TextBox5, while every
                                ' lookup and update in this method filters on codesalmali.
                                com.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                                com.Parameters.AddWithValue("@code_bazaryab", Me.TextBox15.Text)
                                com.Parameters.AddWithValue("@name1", Me.TextBox13.Text)
                                com.Parameters.AddWithValue("@name_bazaryab", Me.TextBox16.Text)
                                ' code_h is the trimmed parent and child codes joined as text, so
                                ' "104" and "12" give "10412".
                                com.Parameters.AddWithValue("@code_h", Trim(Me.TextBox14.Text) & Trim(Me.TextBox11.Text))

                                com.ExecuteNonQuery()

                            End If
                            '------------------------------------------------------------------------------------------------------------------------
                            If t2 >= 0 Then
                                ' The row exists, so its fields are overwritten. The pair and
                                ' salmali in the WHERE clause identify it.
                                Dim com2 As New SqlCommand
                                com2.Connection = Form_voroda.con
                                com2.CommandText = " update hasab_moein set name2=@name2" & _
                                                    ",tel=@tel,fax=@fax,mob=@mob,gofl=@gofl,address=@address,mablage_at=@mablage_at,mablage_as=@mablage_as,darsad=@darsad,gimat=@gimat,code_bazaryab=@code_bazaryab,name1=@name1,name_bazaryab=@name_bazaryab,code_h=@code_h where code2=@code2 and code1=@code1 and salmali='" & codesalmali & "'"
                                com2.CommandType = CommandType.Text

                                com2.Parameters.AddWithValue("@name2", Me.TextBox4.Text)
                                com2.Parameters.AddWithValue("@code2", Me.TextBox11.Text)
                                com2.Parameters.AddWithValue("@code1", " " & Me.TextBox14.Text)
                                com2.Parameters.AddWithValue("@tel", Me.TextBox6.Text)
                                com2.Parameters.AddWithValue("@fax", Me.TextBox5.Text)
                                com2.Parameters.AddWithValue("@mob", Me.TextBox8.Text)
                                com2.Parameters.AddWithValue("@gofl", Me.RadioButton1.Checked)
                                com2.Parameters.AddWithValue("@address", Me.TextBox7.Text)
                                com2.Parameters.AddWithValue("@mablage_at", Me.TextBox10.Text)
                                com2.Parameters.AddWithValue("@mablage_as", Me.TextBox9.Text)
                                com2.Parameters.AddWithValue("@darsad", Me.TextBox12.Text)
                                com2.Parameters.AddWithValue("@gimat", Me.ComboBox1.Text)
                                com2.Parameters.AddWithValue("@code_bazaryab", Me.TextBox15.Text)
                                com2.Parameters.AddWithValue("@name1", Me.TextBox13.Text)
                                com2.Parameters.AddWithValue("@name_bazaryab", Trim(Me.TextBox16.Text))
                                com2.Parameters.AddWithValue("@code_h", Trim(Me.TextBox14.Text) & Trim(Me.TextBox11.Text))
                                com2.ExecuteNonQuery()


                                ' com2 is reused for this update. It keeps its earlier parameters,
                                ' and the text only refers to @name_m, @code_k and @code_m. This
                                ' copies the new child name into stored purchase invoice rows for
                                ' the same pair.
                                com2.CommandText = " update factor_kharid1 set name_m=@name_m where code_k=@code_k and code_m=@code_m and salmali='" & codesalmali & "'"
                                com2.Parameters.AddWithValue("@name_m", Me.TextBox4.Text)
                                com2.Parameters.AddWithValue("@code_k", Trim(Me.TextBox14.Text))
                                com2.Parameters.AddWithValue("@code_m", Trim(Me.TextBox11.Text))
                                com2.CommandType = CommandType.Text
                                com2.ExecuteNonQuery()
                                '--------------------------------------------
                                Dim cm9 As New SqlCommand
                                cm9.Connection = Form_voroda.con
                                ' Copies the same name change into factor_b_kharid1, matched on
                                ' code_k/code_m.
                                cm9.CommandText = " update factor_b_kharid1 set name_m=@name_m where code_k=@code_k and code_m=@code_m and salmali='" & codesalmali & "'"
                                cm9.Parameters.AddWithValue("@name_m", Me.TextBox4.Text)
                                cm9.Parameters.AddWithValue("@code_k", Trim(Me.TextBox14.Text))
                                cm9.Parameters.AddWithValue("@code_m", Trim(Me.TextBox11.Text))
                                cm9.CommandType = CommandType.Text
                                cm9.ExecuteNonQuery()

                                '----------------------------------------------------------
                                Dim cm10 As New SqlCommand
                                cm10.Connection = Form_voroda.con
                                ' factor_forosh1 matches the pair on columns code1/code2 rather
                                ' than code_k/code_m, so its WHERE clause differs from the other
                                ' three tables.
                                cm10.CommandText = " update factor_forosh1 set name_m=@name_m where code1=@code1 and code2=@code2 and salmali='" & codesalmali & "'"
                                cm10.Parameters.AddWithValue("@name_m", Me.TextBox4.Text)
                                cm10.Parameters.AddWithValue("@code1", Trim(Me.TextBox14.Text))
                                cm10.Parameters.AddWithValue("@code2", Trim(Me.TextBox11.Text))
                                cm10.CommandType = CommandType.Text
                                cm10.ExecuteNonQuery()
                                '--------------------------------------------
                                Dim cm11 As New SqlCommand
                                cm11.Connection = Form_voroda.con
                                ' Copies the name change into factor_b_forosh1, the last of the
                                ' four invoice tables.
                                cm11.CommandText = " update factor_b_forosh1 set name_m=@name_m where code_k=@code_k and code_m=@code_m and salmali='" & codesalmali & "'"
                                cm11.Parameters.AddWithValue("@name_m", Me.TextBox4.Text)
                                cm11.Parameters.AddWithValue("@code_k", Trim(Me.TextBox14.Text))
                                cm11.Parameters.AddWithValue("@code_m", Trim(Me.TextBox11.Text))
                                cm11.CommandType = CommandType.Text
                                cm11.ExecuteNonQuery()

                            End If

                            ' Refreshes the grid so it shows the inserted or updated row, then
                            ' calls ne2 and puts the cursor back on the child name box for the
                            ' next entry.
                            Call db_show()
                            ne2()
                            TextBox4.Focus()
                        End If


                    End If
                End If
            Else
                ' Reached when ComboBox1 holds text other than blank or one of the listed options.
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نماید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If

        End If
    End Sub

    ''' <summary>
    ''' Limits TextBox12 to digits, the decimal point, the comma and Backspace.
    ''' </summary>
    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = "." And Not e.KeyChar = vbBack And Not e.KeyChar = "," Then
            ' Replacing the character keeps a rejected key from reaching the text box.
            e.KeyChar = ""

        End If
    End Sub

    Private Sub Form8_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' load_row is reset so the next opening of the form starts from zero.
        load_row = 0
    End Sub

    ''' <summary>
    ''' cell_enter runs first. Focus is then set on the grid, wherever cell_enter left it.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        cell_enter()

        ActiveControl = DataGridView2

    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        ' Enter moves on to RadioButton1 only when the combo is blank or holds one of the four
        ' options. Only the spelling with the Persian yeh is listed here, unlike the check in
        ' sabt2.
        If e.KeyCode = Keys.Enter And (Trim(ComboBox1.Text) = "" Or Trim(ComboBox1.Text) = "قیمت اول" Or Trim(ComboBox1.Text) = "قیمت دوم" Or Trim(ComboBox1.Text) = "قیمت سوم" Or Trim(ComboBox1.Text) = "قیمت چهارم") Then
            ActiveControl = RadioButton1


        End If
        ' The Down arrow opens the option list.
        If e.KeyCode = Keys.Down Then
            ComboBox1.DroppedDown = True
        End If
    End Sub


    ''' <summary>
    ''' Fills DataGridView2 with child rows joined to their parent names and sorted by parent code,
    ''' then child code.
    ''' </summary>
    Sub db_show()
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' With a parent code typed, only its children are listed. The code goes through Val, so
        ' "0104" is matched as '104'. With the box blank, every child row for codesalmali is
        ' shown.
        If Not Trim(TextBox14.Text) = "" Then
            da.SelectCommand.CommandText = "SELECT hasab_moein.code1,hasab_kol.name,hasab_moein.code2,hasab_moein.name2,hasab_kol.code FROM hasab_moein,hasab_kol" & _
            " where (hasab_moein.code1='" & Val(TextBox14.Text) & "' ) and (hasab_moein.code1=hasab_kol.code and hasab_moein.salmali='" & codesalmali & "' and (hasab_kol.salmali='" & codesalmali & "' or id='1') )"
        Else
            da.SelectCommand.CommandText = "SELECT hasab_moein.code1,hasab_kol.name,hasab_moein.code2,hasab_moein.name2,hasab_kol.code FROM hasab_moein,hasab_kol  " & _
            " where hasab_moein.code1=hasab_kol.code and  hasab_moein.salmali='" & codesalmali & "' and  (hasab_kol.salmali='" & codesalmali & "' or id=1 )"
        End If

        da.SelectCommand.CommandType = CommandType.Text

        da.Fill(ds, "hasab_moein1")
        Dim dv As New DataView(ds.Tables("hasab_moein1"))
        dv.Sort = "code1 , code2"

        ' AutoGenerateColumns is off, so only the designed columns show. Columns 0, 2 and 3 are
        ' bound to code1, code2 and name2 here.
        DataGridView2.AutoGenerateColumns = False
        DataGridView2.DataSource = dv
        DataGridView2.Columns(0).DataPropertyName = "code1"
        DataGridView2.Columns(2).DataPropertyName = "code2"
        DataGridView2.Columns(3).DataPropertyName = "name2"
        ' Clears the automatic highlight on the first row, so no row appears chosen until the user
        ' clicks one.
        If DataGridView2.DisplayedRowCount(True) > 0 Then
            DataGridView2.CurrentRow.Selected = False
        End If
        ActiveControl = TextBox14


        ' The DataView still references its table, so clearing ds does not empty the grid.
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Runs on every edit of the parent code. The child code and child name are cleared first, so a
    ''' child from another parent is never left paired with the new one.
    ''' </summary>
    Private Sub TextBox14_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox14.TextChanged
        TextBox11.Clear()
        TextBox4.Clear()
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con

        ' Val turns the text into a number, so a blank box queries code 0 and "12a" queries 12.
        da.SelectCommand.CommandText = "SELECT name FROM hasab_kol  where code=" & Val(TextBox14.Text) & " and (id='1' or salmali='" & codesalmali & "')"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_kol")

        If Trim(TextBox14.Text) = "" Then
            da.SelectCommand.CommandText = "SELECT * FROM hasab_moein "
        Else
            da.SelectCommand.CommandText = "SELECT * FROM hasab_moein  where code1=" & Val(TextBox14.Text)
        End If
        da.SelectCommand.CommandType = CommandType.Text

        ' This hasab_moein table is loaded into dv here, but dv is not bound to the grid in this
        ' handler.
        da.Fill(ds, "hasab_moein")
        Dim dv As New DataView(ds.Tables("hasab_moein"))
        dv.Sort = "code1 , code2"

        DataGridView2.AutoGenerateColumns = False


        ' When the parent exists, TextBox13 gets its trimmed name. Otherwise both name boxes are
        ' emptied.
        If ds.Tables("hasab_kol").Rows.Count > 0 Then
            TextBox13.Text = Trim(ds.Tables("hasab_kol").Rows(0).Item(0).ToString)
            ActiveControl = TextBox14


        Else
            ActiveControl = TextBox14
            TextBox4.Text = ""

            TextBox13.Text = ""
        End If

        If DataGridView2.DisplayedRowCount(True) > 0 Then
            DataGridView2.Rows(0).Selected = False
        End If
        TextBox11.Text = ""

        ds = Nothing


        ' Parent codes have at most three digits. Typing "1000" makes Val return 1000, so the box
        ' is cleared, and that change raises this handler again with empty text.
        If Val(TextBox14.Text) > 999 Then
            TextBox14.Text = ""

        End If
        ' Disables TextBox4 for the listed parent/child pairs and leaves it enabled for every
        ' other combination, including 101/1 and 103/1.
        If Trim(TextBox14.Text) = "104" And Trim(TextBox11.Text) = "1" Or Trim(TextBox14.Text) = "104" And Trim(TextBox11.Text) = "2" Or Trim(TextBox14.Text) = "110" And Trim(TextBox11.Text) = "1" Or Trim(TextBox14.Text) = "110" And Trim(TextBox11.Text) = "2" Or Trim(TextBox14.Text) = "301" And Trim(TextBox11.Text) = "1" Or Trim(TextBox14.Text) = "503" And Trim(TextBox11.Text) = "1" Or Trim(TextBox14.Text) = "502" And Trim(TextBox11.Text) = "1" Or Trim(TextBox14.Text) = "701" And Trim(TextBox11.Text) = "1" Or Trim(TextBox14.Text) = "802" And Trim(TextBox11.Text) = "1" Or Trim(TextBox14.Text) = "703" And Trim(TextBox11.Text) = "1" Or Trim(TextBox14.Text) = "804" And Trim(TextBox11.Text) = "1" Or Trim(TextBox14.Text) = "601" And Trim(TextBox11.Text) = "1" Or Trim(TextBox14.Text) = "602" And Trim(TextBox11.Text) = "1" Or Trim(TextBox14.Text) = "603" And Trim(TextBox11.Text) = "1" Or Trim(TextBox14.Text) = "803" And Trim(TextBox11.Text) = "1" Then
            TextBox4.Enabled = False

        ElseIf Trim(TextBox14.Text) = "101" And Trim(TextBox11.Text) = "1" Or Trim(TextBox14.Text) = "103" And Trim(TextBox11.Text) = "1" Then
            TextBox4.Enabled = True

        Else
            TextBox4.Enabled = True

        End If
    End Sub
End Class
