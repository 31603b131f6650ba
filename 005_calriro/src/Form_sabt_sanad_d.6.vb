' Posts the rows ticked in Form_Kh_Odat's grid as paired sanad2 lines under one sanad1 entry, then
' writes that entry's code back to odat_chek_dayafti1 and refreshes the source form. The entry is
' either the one selected in DataGridView2 or a new sanad1 row, depending on the shared flag
' sabt_new. sabt is the dialog's confirm step. It checks that a row is selected, that sanad has no
' rows with noe 1 or 2 for the current salmali and branch codes, and that the entry passes
' test_sand. It then calls the posting routine of each visible source form in turn, setting
' sabt_new to False before each call. A routine that returns False stops sabt and keeps the dialog
' open.
Option Compare Text
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports calriro.ClsFunction
Imports calriro.modPublic

Partial Public Class Form_sabt_sanad_d
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after every step has run; each early Exit Function leaves the Boolean
    ''' default False, which makes sabt stop without closing the dialog. All lines written here
    ''' share one code_s and take consecutive r values.
    ''' </summary>
    Public Function sabt_Form_Kh_Odat() As Boolean
        Dim rd As SqlClient.SqlDataAdapter
        Dim dss As DataSet
        rd = New SqlClient.SqlDataAdapter
        dss = New DataSet
        rd.SelectCommand = New SqlClient.SqlCommand
        rd.SelectCommand.Connection = setcon()
        ' code_s_kHarid is the sanad1 code that the new sanad2 lines belong to, and r_bank is the
        ' next line number within it; exactly one of the two branches below sets both.
        Dim code_s_kHarid As Integer = 0
        Dim r_bank As Integer = 0

        If sabt_new = False Then
            ' With sabt_new False, lines are appended to an existing entry. MAX(r) is read from
            ' sanad for the form date; when nothing matches it comes back DBNull, its ToString is
            ' empty, Val gives 0 and numbering starts at 1.
            rd.SelectCommand.CommandText = "SELECT max(r) FROM  sanad  where date_s=@date_s and  salmali='" & id_salmali.ToString & "'"
            rd.SelectCommand.Parameters.AddWithValue("@date_s", Trim(Form_Kh_Odat.t2.Text))
            rd.SelectCommand.CommandType = CommandType.Text
            rd.Fill(dss, "sanad2")
            ' The voucher used is the one selected in DataGridView2. If it is not found, Rows(0)
            ' fails and the caller's Catch ends the attempt.
            rd.SelectCommand.CommandText = "SELECT date_s,code_s FROM  sanad1  where code_s=@code_s and  salmali='" & id_salmali.ToString & "'"
            rd.SelectCommand.Parameters.AddWithValue("@code_s", DataGridView2.CurrentRow.Cells(0).Value)
            rd.SelectCommand.CommandType = CommandType.Text
            rd.Fill(dss, "sanad1")
            ' The selected entry's date must equal the form date in t2 after trimming; under
            ' Option Compare Text the comparison ignores case.
            If Trim(dss.Tables("sanad1").Rows(0).Item(0)) <> Trim(Form_Kh_Odat.t2.Text) Then
                ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
            code_s_kHarid = Val(dss.Tables("sanad1").Rows(0).Item(1).ToString)
            ' Example: if MAX(r) is 6, the first new line gets r = 7.
            r_bank = Val(dss.Tables("sanad2").Rows(0).Item(0).ToString) + 1
        End If

        If sabt_new = True Then
            ' With sabt_new True, a new sanad1 row is created, and the form date may not be
            ' earlier than the latest date_s in this salmali. The test compares text, so it orders
            ' dates only when both share one fixed-width layout ('09' sorts before '10', but '9'
            ' sorts after it). On an empty table MAX is DBNull, which becomes an empty string, so
            ' any date passes.
            rd.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali='" + id_salmali.ToString + "'"
            rd.SelectCommand.CommandType = CommandType.Text
            rd.Fill(dss, "sanad")
            If Form_Kh_Odat.t2.Text < dss.Tables("sanad").Rows(0).Item(0).ToString Then
                ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
            rd.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali='" + id_salmali.ToString + "'"
            rd.SelectCommand.CommandType = CommandType.Text
            rd.Fill(dss, "sanad11")
            Dim code_sanad As Integer
            ' An aggregate query always returns one row, so the first branch runs. On an empty
            ' table the value is DBNull, Val of its empty text is 0 and the new code is 1;
            ' otherwise a MAX of 41 gives 42.
            If dss.Tables("sanad11").Rows.Count > 0 Then
                code_sanad = Val(dss.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                code_sanad = 1
            End If
            Dim cmd_sabt As SqlClient.SqlCommand
            cmd_sabt = New SqlClient.SqlCommand
            cmd_sabt.Connection = setcon()

            ' The new entry starts with an empty sharh, taraz True and both sabt flags False, and
            ' is tagged with the current salmali and the five branch codes.
            cmd_sabt.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            cmd_sabt.Parameters.AddWithValue("@salmali", id_salmali.ToString)
            cmd_sabt.Parameters.AddWithValue("@code_s", code_sanad)
            cmd_sabt.Parameters.AddWithValue("@date_s", Form_Kh_Odat.t2.Text)
            cmd_sabt.Parameters.AddWithValue("@sharh", "")
            cmd_sabt.Parameters.AddWithValue("@taraz", True)
            cmd_sabt.Parameters.AddWithValue("@sabt_m", False)
            cmd_sabt.Parameters.AddWithValue("@sabt_g", False)
            cmd_sabt.Parameters.AddWithValue("@code_a", code_a)
            cmd_sabt.Parameters.AddWithValue("@code_sh", code_sh)
            cmd_sabt.Parameters.AddWithValue("@code_b", code_b)
            cmd_sabt.Parameters.AddWithValue("@code_da", code_da)
            cmd_sabt.Parameters.AddWithValue("@code_dy", code_dy)
            cmd_sabt.ExecuteNonQuery()
            ' Atf is set to the same number as code_s on the row just inserted, matched on code,
            ' salmali and the branch codes.
            objDbfunctions.FunQry("update sanad1 set Atf='" & code_sanad & "'  where code_s='" & code_sanad & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
            code_s_kHarid = code_sanad
            ' A brand-new entry has no lines yet, so numbering starts at 1.
            r_bank = 1

        End If

        Dim i As Integer
        ' Only grid rows whose column 7 holds True are posted; DBNull in that cell is skipped
        ' before the comparison with True.
        For i = 0 To Form_Kh_Odat.DataGridView1.Rows.Count - 1
            If IsDBNull(Form_Kh_Odat.DataGridView1.Rows(i).Cells(7).Value) = False Then
                If Form_Kh_Odat.DataGridView1.Rows(i).Cells(7).Value = True Then
                    ' The line description is the fixed prefix, then t1, ' - ' and column 3, plus
                    ' ' - ' and t4 when t4 is not blank; both lines of the pair use it.
                    Dim sh_fish As String = ""
                    sh_fish = "عودت چک" + Trim(Form_Kh_Odat.t1.Text) + " - " + Trim(Form_Kh_Odat.DataGridView1.Rows(i).Cells(3).Value.ToString)
                    If Trim(Form_Kh_Odat.t4.Text) <> "" Then
                        sh_fish = sh_fish & " - " & Trim(Form_Kh_Odat.t4.Text)
                    End If
                    ' Each ticked row yields two sanad2 lines carrying the same amount from column
                    ' 2. This first line puts the amount in mab_bad, with account codes from
                    ' columns 10, 24 to 27, 11 and 28 to 30. The second puts it in mab_bas, with
                    ' columns 12, 31 to 34, 13 and 35 to 37. Example: starting at r_bank 1, two
                    ' ticked rows produce r values 1, 2, 3 and 4.
                    Dim cmd_sabt As SqlClient.SqlCommand
                    cmd_sabt = New SqlClient.SqlCommand
                    cmd_sabt.Connection = setcon()
                    cmd_sabt.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                    cmd_sabt.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                    cmd_sabt.Parameters.AddWithValue("@code_s", code_s_kHarid)
                    cmd_sabt.Parameters.AddWithValue("@r", r_bank)

                    cmd_sabt.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Odat.DataGridView1.Rows(i).Cells(10).Value.ToString))
                    cmd_sabt.Parameters.AddWithValue("@code_g", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(24).Value.ToString))
                    cmd_sabt.Parameters.AddWithValue("@code_k", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(25).Value.ToString))
                    cmd_sabt.Parameters.AddWithValue("@code_m", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(26).Value.ToString))
                    cmd_sabt.Parameters.AddWithValue("@code_t", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(27).Value.ToString))
                    cmd_sabt.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(11).Value.ToString))
                    cmd_sabt.Parameters.AddWithValue("@sharh_articl", sh_fish)

                    cmd_sabt.Parameters.AddWithValue("@mab_bad", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(2).Value.ToString))
                    cmd_sabt.Parameters.AddWithValue("@mab_bas", 0)
                    ' code_h_m joins code_h and code_mh only when the column 11 value is positive,
                    ' so '101' and '5' give '1015'; otherwise it is code_h alone.
                    If Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(11).Value.ToString) > 0 Then
                        cmd_sabt.Parameters.AddWithValue("@code_h_m",
                               Trim(Trim(Form_Kh_Odat.DataGridView1.Rows(i).Cells(10).Value.ToString) & Trim(Form_Kh_Odat.DataGridView1.Rows(i).Cells(11).Value.ToString)))
                    Else
                        cmd_sabt.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Odat.DataGridView1.Rows(i).Cells(10).Value.ToString)))
                    End If
                    cmd_sabt.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Odat.DataGridView1.Rows(i).Cells(3).Value.ToString))
                    cmd_sabt.Parameters.AddWithValue("@code_a", code_a)
                    cmd_sabt.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_sabt.Parameters.AddWithValue("@code_b", code_b)
                    cmd_sabt.Parameters.AddWithValue("@code_da", code_da)
                    cmd_sabt.Parameters.AddWithValue("@code_dy", code_dy)

                    cmd_sabt.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(28).Value.ToString))
                    cmd_sabt.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(29).Value.ToString))
                    cmd_sabt.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(30).Value.ToString))
                    ' sh_atf holds the numeric value of t1, the same t1 that keys the
                    ' odat_chek_dayafti1 update below; noe_atf is a fixed label.
                    cmd_sabt.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Odat.t1.Text))
                    cmd_sabt.Parameters.AddWithValue("@noe_atf", "عودت چک")
                    cmd_sabt.ExecuteNonQuery()
                    ' Incremented after each insert so the next line gets the following r.
                    r_bank += 1

                    Dim cmd_sabt1 As SqlClient.SqlCommand
                    cmd_sabt1 = New SqlClient.SqlCommand
                    cmd_sabt1.Connection = setcon()
                    cmd_sabt1.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                    cmd_sabt1.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                    cmd_sabt1.Parameters.AddWithValue("@code_s", code_s_kHarid)
                    cmd_sabt1.Parameters.AddWithValue("@r", r_bank)
                    cmd_sabt1.Parameters.AddWithValue("@code_h", Trim(Form_Kh_Odat.DataGridView1.Rows(i).Cells(12).Value.ToString))
                    cmd_sabt1.Parameters.AddWithValue("@code_g", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(31).Value.ToString))
                    cmd_sabt1.Parameters.AddWithValue("@code_k", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(32).Value.ToString))
                    cmd_sabt1.Parameters.AddWithValue("@code_m", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(33).Value.ToString))
                    cmd_sabt1.Parameters.AddWithValue("@code_t", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(34).Value.ToString))
                    cmd_sabt1.Parameters.AddWithValue("@code_mh", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(13).Value.ToString))
                    cmd_sabt1.Parameters.AddWithValue("@sharh_articl", sh_fish)

                    cmd_sabt1.Parameters.AddWithValue("@mab_bad", 0)
                    cmd_sabt1.Parameters.AddWithValue("@mab_bas", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(2).Value.ToString))
                    ' Same rule as for the first line, using columns 12 and 13.
                    If Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(13).Value.ToString) > 0 Then
                        cmd_sabt1.Parameters.AddWithValue("@code_h_m",
                               Trim(Trim(Form_Kh_Odat.DataGridView1.Rows(i).Cells(12).Value.ToString) & Trim(Form_Kh_Odat.DataGridView1.Rows(i).Cells(13).Value.ToString)))
                    Else
                        cmd_sabt1.Parameters.AddWithValue("@code_h_m", Trim(Trim(Form_Kh_Odat.DataGridView1.Rows(i).Cells(12).Value.ToString)))
                    End If
                    cmd_sabt1.Parameters.AddWithValue("@sh_fish", Trim(Form_Kh_Odat.DataGridView1.Rows(i).Cells(3).Value.ToString))
                    cmd_sabt1.Parameters.AddWithValue("@code_a", code_a)
                    cmd_sabt1.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd_sabt1.Parameters.AddWithValue("@code_b", code_b)
                    cmd_sabt1.Parameters.AddWithValue("@code_da", code_da)
                    cmd_sabt1.Parameters.AddWithValue("@code_dy", code_dy)

                    cmd_sabt1.Parameters.AddWithValue("@code_t2", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(35).Value.ToString))
                    cmd_sabt1.Parameters.AddWithValue("@code_goroh", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(36).Value.ToString))
                    cmd_sabt1.Parameters.AddWithValue("@code_zirgoroh", Val(Form_Kh_Odat.DataGridView1.Rows(i).Cells(37).Value.ToString))
                    cmd_sabt1.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_Odat.t1.Text))
                    cmd_sabt1.Parameters.AddWithValue("@noe_atf", "عودت چک")
                    cmd_sabt1.ExecuteNonQuery()
                    r_bank += 1

                End If
            End If
        Next


        Dim cmd_update As SqlClient.SqlCommand
        cmd_update = New SqlClient.SqlCommand
        cmd_update.Connection = setcon()
        ' Writes the entry code to the odat_chek_dayafti1 record whose code is t1. This runs once
        ' after the loop, whether or not any row was ticked.
        cmd_update.CommandText = " update odat_chek_dayafti1 set code_s=@code_s where code=@code and salmali='" + id_salmali.ToString + "'"
        cmd_update.CommandType = CommandType.Text
        cmd_update.Parameters.AddWithValue("@code_s", code_s_kHarid)
        cmd_update.Parameters.AddWithValue("@code", Trim(Form_Kh_Odat.t1.Text))
        cmd_update.ExecuteNonQuery()


        ' The source form shows the entry code in t3, sets c1 to index 1 and reloads through
        ' db_show.
        Form_Kh_Odat.t3.Text = code_s_kHarid
        Form_Kh_Odat.c1.SelectedIndex = 1
        Form_Kh_Odat.db_show()

        dss = Nothing
        sabt_Form_Kh_Odat = True
    End Function

    Private Sub sabt()

        ' sabt proceeds only when the grid has rows and its current row is selected; both failures
        ' show the same message.
        If DataGridView2.Rows.Count > 0 Then
            If Not DataGridView2.CurrentRow.Selected Then
                ShowMessage(1, "لطفا سند مورد نظر را انتخاب کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim data_ticket As New DataTable
            ' Any sanad row with noe 1 or 2 for this salmali and these branch codes blocks posting
            ' entirely.
            data_ticket = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali.ToString & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
            If data_ticket.Rows.Count > 0 Then
                ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim rd As SqlClient.SqlDataAdapter
            Dim ds As DataSet
            rd = New SqlClient.SqlDataAdapter
            ds = New DataSet
            rd.SelectCommand = New SqlClient.SqlCommand
            rd.SelectCommand.Connection = setcon()

            ' Reads the id of the selected sanad1 entry. An empty result makes Rows(0) below
            ' throw, and the Catch reports it.
            rd.SelectCommand.CommandText = "SELECT id  FROM  sanad1  where  code_s=@code_s and  salmali='" & id_salmali.ToString & "'"
            rd.SelectCommand.Parameters.AddWithValue("@code_s", DataGridView2.CurrentRow.Cells(0).Value)
            rd.SelectCommand.CommandType = CommandType.Text
            rd.Fill(ds, "sanad")

            ' test_sand receives the selected code as a number; when it returns False, sabt stops
            ' without showing a message of its own.
            If Not test_sand(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString), "") Then
                Exit Sub
            End If

            ' Any exception ends the attempt with its message shown and leaves the dialog open. Lines
            ' already inserted stay in the database.
            Try
                ' An id of '1' is refused with a message naming the selected code; any other id
                ' lets the posting routines run.
                If Trim(ds.Tables("sanad").Rows(0).Item(0).ToString) <> "1" Then   'is open sand
                    ' Each visible source form is posted in this order, with sabt_new reset to
                    ' False so the routine appends to the selected entry. A False result ends sabt
                    ' and keeps the dialog open. If several forms are visible, several routines
                    ' run against the same entry.
                    If Form_Kh_Daryaft2.Visible = True Then
                        sabt_new = False
                        If Not sabt_Form_Kh_Daryaft() Then
                            Exit Sub
                        End If
                    End If

                    If Form_Kh_Nagd.Visible = True Then
                        sabt_new = False
                        If Not sabt_Form_Kh_Nagd() Then
                            Exit Sub
                        End If
                    End If

                    ' When code_s is -1, sabt_Form_GabzAmval also runs, before the Kh_Vosol and
                    ' Kh_Odat routines.
                    If code_s = -1 Then

                        sabt_Form_GabzAmval()


                    End If

                    If Form_Kh_Vosol1.Visible = True Then
                        sabt_new = False
                        If Not sabt_Form_Kh_Vosol() Then
                            Exit Sub
                        End If
                    End If

                    If Form_Kh_Odat.Visible = True Then
                        sabt_new = False
                        If Not sabt_Form_Kh_Odat() Then
                            Exit Sub
                        End If
                    End If


                    ' The dialog closes only after every applicable routine has returned without
                    ' stopping sabt.
                    Me.Close()

                Else
                    ShowMessage(1, " سند شماره " & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) & "قبلا باز شده است ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
            ds = Nothing
            Exit Sub
        Else
            ShowMessage(1, "لطفا سند مورد نظر را انتخاب کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

End Class
