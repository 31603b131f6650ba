' Validates and stores a tax payment document for a chosen year and month, then either returns the
' form to entry mode or holds it until a follow-up dialog completes. Save runs a chain of checks.
' Each failing check shows a message, focuses the control at fault and returns. Save then confirms
' that salary was recorded for that month, picks or computes an Id, and inserts or updates one
' P_SanadPardakhtMaliyat row. DbShow reloads the grid and Reset calls it, while the closing and
' key handlers route Escape, F2, F4, F5 and F8 into these methods. Every query is scoped by
' set_data's code_a, code_sh, code_b, code_da and code_dy, which closing restores from the form's
' own fields.
Imports System.Data.SqlClient
Partial Public Class Form_P_Pardakhte_Maliat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only while BtnSave is enabled, so the F4 shortcut cannot save when the button is
    ''' disabled. Every validation failure returns before the database is written, and the order of
    ''' the checks decides which single error the user sees first.
    ''' </summary>
    Private Sub Save()
        If Not BtnSave.Enabled Then Return
        If c2.SelectedItem = Nothing Then
            Pmsgbox.ShowMessage(1, "ماه جاری انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            c2.Focus()
            Exit Sub
        End If
        ' tabdil converts the typed date before IsDate judges it, while the fiscal-year range test
        ' below receives the raw trimmed text.
        If Not IsDate(tabdil(Trim(t2.Text))) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus()
            Exit Sub
        End If
        If Not test_date_in_salmali.test(Trim(t2.Text)) Then
            Pmsgbox.ShowMessage(1, "تاریخ در محدوده سال مالی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus()
            Exit Sub
        End If
        Dim Date1, DateStr1, mah1 As String
        Dim da As DataTable = New DataTable
        ' The month is c2's zero-based selection plus one, padded to two digits; for example index
        ' 2 gives "03" and index 10 gives "11".
        mah1 = c2.SelectedIndex + 1
        Dim sal As String = c1.Text
        If Val(mah1) < 10 Then
            mah1 = "0" & mah1
        End If
        DateStr1 = Trim(Trim(sal.ToString) & "/" & Trim(mah1.ToString) & "/01")
        ' The month's last day depends on its number: months 1 to 6 end on 31, month 12 on 29, and
        ' months 7 to 11 on 30. With c1 holding Y and index 2, DateStr1 is "Y/03/01" and Date1 is
        ' "Y/03/31". With index 11, they are "Y/12/01" and "Y/12/29".
        Select Case Val(mah1)
            Case Is < 7
                Date1 = Trim(Trim(sal.ToString) & "/" & Trim(mah1.ToString) & "/31")
            Case Is = 12
                Date1 = Trim(Trim(sal.ToString) & "/" & Trim(mah1.ToString) & "/29")
            Case Else
                Date1 = Trim(Trim(sal.ToString) & "/" & Trim(mah1.ToString) & "/30")
        End Select
        Dim comMotabar As New SqlCommand(" SELECT code_p from p_Ev_Etelaate_Mahane where sabt<>'1' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(c1.Text) & " and mah_jari=" & Val(c2.SelectedIndex) + 1 & "  and  code_p not in( SELECT code_p from p_Ev_Etelaate_Mahane where    code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(c1.Text) & " and mah_jari=" & Val(c2.SelectedIndex) + 1 & " )  and  code_p not in(select code_p from p_etlate_persnel where g_fal='1') and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
        "    union   SELECT  code_p from personel_motabar_mahane (@DateStr1,@Date1) where  code_p not in( SELECT code_p from p_Ev_Etelaate_Mahane where    code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(c1.Text) & " and mah_jari=" & Val(c2.SelectedIndex) + 1 & " )  and  code_p not in(select code_p from p_etlate_persnel where g_fal='1') and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   order by code_p  ")
        comMotabar.Parameters.AddWithValue("@DateStr1", DateStr1)
        comMotabar.Parameters.AddWithValue("@Date1", Date1)
        da = FillTable(comMotabar)
        If da.Rows.Count > 0 Then
        End If
        ' Payment method index 7 skips both account checks and, further down, the tax amount
        ' check, so such a record can be saved with those boxes blank.
        If Not c3.SelectedIndex = 7 Then
            If t4.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "حساب مالیات پرداختنی انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t4.Focus()
                Exit Sub
            End If
            If t8.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "حساب محل پرداخت انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t8.Focus()
                Exit Sub
            End If
        End If
        ' Methods 0 and 4 need cheque data, and Test_sh_chek must return True to continue. When
        ' control_shomare_chek is True, a valid cheque date in t11 and a non-empty t15 are both
        ' required. Otherwise a cheque date is validated only if one was typed.
        If c3.SelectedIndex = 0 Or c3.SelectedIndex = 4 Then
            If Not Test_sh_chek() Then Exit Sub
            If Not IsDate(tabdil(Trim(t11.Text))) And (control_shomare_chek = True Or Trim(t11.Text) <> "") Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ چک را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t11.Focus()
                Exit Sub
            End If
            If Trim(t15.Text) = "" And control_shomare_chek = True Then
                Pmsgbox.ShowMessage(1, "لطفا در وجه را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t15.Focus()
                Exit Sub
            End If
        End If
        If t16.Text.Trim = "" And Not c3.SelectedIndex = 7 Then
            Pmsgbox.ShowMessage(1, "مبلغ مالیات وارد نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t16.Focus()
            Exit Sub
        End If
        ' A penalty amount is demanded only when t7 has text, and a value in either t17 or t18
        ' alone is enough to pass.
        If t17.Text.Trim = "" And t18.Text.Trim = "" And t7.Text.Trim <> "" Then
            Pmsgbox.ShowMessage(1, "مبلغ جریمه وارد نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t17.Focus()
            Exit Sub
        End If
        Dim da_gRB As New DataTable
        ' Refuses to save unless p_M_Mohasebe_HogogShowKoliFuShow has at least one row for this
        ' year, month and organisation. Year and month are sent as trimmed strings, for example
        ' "3" for index 2.
        Dim comHogog As New SqlCommand("select code_p from p_M_Mohasebe_HogogShowKoliFuShow where sal_jari=@sal_jari and mah_jari=@mah_jari      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ")
        comHogog.Parameters.AddWithValue("@sal_jari", c1.Text.Trim)
        comHogog.Parameters.AddWithValue("@mah_jari", (c2.SelectedIndex + 1).ToString)
        da_gRB = FillTable(comHogog)
        If da_gRB.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "برای ماه فوق حقوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        ' Val returns 0 for an empty or non-numeric t1, and comparing an Integer with Nothing
        ' tests for 0. So a blank Id means the next number is taken.
        Dim Id As Integer = Val(t1.Text)
        If Id = Nothing Then
            ' MAX always yields one row, and the new Id is that maximum plus one within this
            ' organisation and fiscal year. When no document exists yet, the NULL result turns
            ' into an empty string, Val gives 0 and the Id becomes 1.
            da = objDbfunctions.FunQry("select max(Id) from P_SanadPardakhtMaliyat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and salmali='" & set_data.id_salmali & "'  and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
            If da.Rows.Count > 0 Then
                Id = Val(da.Rows(0).Item(0).ToString) + 1
            Else
                Id = 1
            End If
        End If
        ' Whether this Id already exists in the organisation and fiscal year decides between
        ' insert and update. Typing an existing Id into t1 therefore overwrites that document
        ' instead of adding one.
        da = objDbfunctions.FunQry("select Id from P_SanadPardakhtMaliyat where Id='" & Id.ToString & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
        Dim com As New SqlClient.SqlCommand
        com.Connection = ClsFunction.setcon
        If da.Rows.Count < 1 Then
            ' A new row takes its key columns from the six parameters bound just below. The update
            ' branch binds the same six because its WHERE clause locates the row with them.
            com.CommandText = " insert into P_SanadPardakhtMaliyat (   Id, code_a, code_sh, code_b, code_da, code_dy, Date, Sal, mah, " & _
                              "Nahvepardakht, gMaliyatPay, kMaliyatPay, mMaliyatPay, tMaliyatPay, t2MaliyatPay, gvMaliyatPay, " & _
                              "zvMaliyatPay, gBedjareme, kBedjareme, mBedjareme, tBedjareme, t2Bedjareme, " & _
                              " gvBedjareme, zvBedjareme, gMahalPay, kMahalPay, mMahalPay, tMahalPay, t2MahalPay, gvMahalPay, " & _
                              "zvMahalPay, ShomarChek, DateChek,ShomareHesab,NameShobe,Bank, Darvach, MabMaliyat, " & _
                              "Mab197, Mab199, MabBad, IdSanad,  salmali)" & _
                              "values( @Id,@code_a,@code_sh,@code_b,@code_da,@code_dy,@Date,@Sal,@mah,@Nahvepardakht,@gMaliyatPay," & _
                              "@kMaliyatPay,@mMaliyatPay,@tMaliyatPay,@t2MaliyatPay,@gvMaliyatPay,@zvMaliyatPay,@gBedjareme,@kBedjareme," & _
                              "@mBedjareme,@tBedjareme,@t2Bedjareme,@gvBedjareme,@zvBedjareme,@gMahalPay,@kMahalPay,@mMahalPay," & _
                              "@tMahalPay,@t2MahalPay,@gvMahalPay,@zvMahalPay,@ShomarChek,@DateChek,@ShomareHesab,@NameShobe,@Bank,@Darvach,@MabMaliyat," & _
                              "@Mab197,@Mab199,@MabBad,@IdSanad,@salmali)"
            com.Parameters.AddWithValue("@Id", Id.ToString)
            com.Parameters.AddWithValue("@code_a", set_data.code_a)
            com.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            com.Parameters.AddWithValue("@code_b", set_data.code_b)
            com.Parameters.AddWithValue("@code_da", set_data.code_da)
            com.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Else
            ' The update rewrites every data column but never Id or the organisation codes, which
            ' serve only to find the row.
            com.CommandText = " update P_SanadPardakhtMaliyat set " & _
                              "Date=@Date , Sal=@Sal , mah=@mah , Nahvepardakht=@Nahvepardakht , " & _
                              "gMaliyatPay=@gMaliyatPay , kMaliyatPay=@kMaliyatPay , mMaliyatPay=@mMaliyatPay , tMaliyatPay=@tMaliyatPay , " & _
                              "t2MaliyatPay=@t2MaliyatPay , gvMaliyatPay=@gvMaliyatPay , zvMaliyatPay=@zvMaliyatPay , gBedjareme=@gBedjareme , " & _
                              "kBedjareme=@kBedjareme , mBedjareme=@mBedjareme , tBedjareme=@tBedjareme , t2Bedjareme=@t2Bedjareme ,  " & _
                              "gvBedjareme=@gvBedjareme , zvBedjareme=@zvBedjareme , gMahalPay=@gMahalPay , kMahalPay=@kMahalPay , " & _
                              "mMahalPay=@mMahalPay , tMahalPay=@tMahalPay , t2MahalPay=@t2MahalPay , gvMahalPay=@gvMahalPay , " & _
                              "zvMahalPay=@zvMahalPay , ShomarChek=@ShomarChek , DateChek=@DateChek ,ShomareHesab=@ShomareHesab,NameShobe=@NameShobe,Bank=@Bank, Darvach=@Darvach , MabMaliyat=@MabMaliyat , " & _
                              "Mab197=@Mab197 , Mab199=@Mab199 , MabBad=@MabBad , IdSanad=@IdSanad ,  salmali=@salmali  " & _
                              "where  Id =@Id  and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   "
            com.Parameters.AddWithValue("@Id", Id.ToString)
            com.Parameters.AddWithValue("@code_a", set_data.code_a)
            com.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            com.Parameters.AddWithValue("@code_b", set_data.code_b)
            com.Parameters.AddWithValue("@code_da", set_data.code_da)
            com.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        End If
        ' These parameters serve both statements. The g, k, m, t and t2 values for the three
        ' accounts are read from form fields as they stand when Save runs. The gv and zv columns
        ' for penalty and payment place are always stored as 0, and IdSanad is stored as 0.
        com.Parameters.AddWithValue("@Date", t2.Text.Trim)
        com.Parameters.AddWithValue("@Sal", c1.Text.Trim)
        com.Parameters.AddWithValue("@mah", c2.SelectedIndex + 1)
        ' The payment method is stored as c3's raw index, the same number the checks above compare
        ' against 7, 0 and 4.
        com.Parameters.AddWithValue("@Nahvepardakht", c3.SelectedIndex)
        com.Parameters.AddWithValue("@gMaliyatPay", gMaliyatPay)
        com.Parameters.AddWithValue("@kMaliyatPay", kMaliyatPay)
        com.Parameters.AddWithValue("@mMaliyatPay", mMaliyatPay)
        com.Parameters.AddWithValue("@tMaliyatPay", tMaliyatPay)
        com.Parameters.AddWithValue("@t2MaliyatPay", t2MaliyatPay)
        com.Parameters.AddWithValue("@gvMaliyatPay", gvMaliyatPay)
        com.Parameters.AddWithValue("@zvMaliyatPay", zvMaliyatPay)
        com.Parameters.AddWithValue("@gBedjareme", gBedjareme)
        com.Parameters.AddWithValue("@kBedjareme", kBedjareme)
        com.Parameters.AddWithValue("@mBedjareme", mBedjareme)
        com.Parameters.AddWithValue("@tBedjareme", tBedjareme)
        com.Parameters.AddWithValue("@t2Bedjareme", t2Bedjareme)
        com.Parameters.AddWithValue("@gvBedjareme", 0)
        com.Parameters.AddWithValue("@zvBedjareme", 0)
        com.Parameters.AddWithValue("@gMahalPay", gMahalPay)
        com.Parameters.AddWithValue("@kMahalPay", kMahalPay)
        com.Parameters.AddWithValue("@mMahalPay", mMahalPay)
        com.Parameters.AddWithValue("@tMahalPay", tMahalPay)
        com.Parameters.AddWithValue("@t2MahalPay", t2MahalPay)
        com.Parameters.AddWithValue("@gvMahalPay", 0)
        com.Parameters.AddWithValue("@zvMahalPay", 0)
        com.Parameters.AddWithValue("@ShomarChek", Trim(t10.Text))
        com.Parameters.AddWithValue("@DateChek", t11.Text.Trim)
        com.Parameters.AddWithValue("@Darvach", t15.Text.Trim)
        ' Amounts lose their thousands separators before Val, so "1,250,000" becomes 1250000 and a
        ' blank box stores 0.
        com.Parameters.AddWithValue("@MabMaliyat", Val(t16.Text.Trim.Replace(",", "")))
        com.Parameters.AddWithValue("@Mab197", Val(t17.Text.Trim.Replace(",", "")))
        com.Parameters.AddWithValue("@Mab199", Val(t18.Text.Trim.Replace(",", "")))
        com.Parameters.AddWithValue("@MabBad", Val(t19.Text.Trim.Replace(",", "")))
        com.Parameters.AddWithValue("@IdSanad", 0)
        com.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        com.Parameters.AddWithValue("@ShomareHesab", t13.Text.Trim)
        com.Parameters.AddWithValue("@NameShobe", t14.Text.Trim)
        ' t14.Tag must be set before saving, because ToString is called on it to obtain the bank
        ' value.
        com.Parameters.AddWithValue("@Bank", t14.Tag.ToString.Trim)
        com.ExecuteNonQuery()
        ' The Id is written back so the user sees the number assigned to a new document.
        t1.Text = Id
        ' For every method except 7, the form locks t1 and BtnNew, and while t1 stays disabled
        ' FormClosing refuses to close the window. Unless CheckBx3 is ticked,
        ' M_Frm_As_Asnad_Riz_Sabt is shown modally. The form is unlocked only if t3 then holds a
        ' number above 0; otherwise it stays locked.
        If Not c3.SelectedIndex = 7 Then
            t1.Enabled = False
            BtnNew.Enabled = False
            If Not CheckBx3.Checked Then
                M_Frm_As_Asnad_Riz_Sabt.ShowDialog()
                M_Frm_As_Asnad_Riz_Sabt.Dispose()
                If Val(t3.Text) > 0 Then
                    Reset()
                End If
            Else
                Reset()
            End If
        Else
            Reset()
        End If

    End Sub
    ''' <summary>
    ''' Attaches the connection from ClsFunction.setcon to the command and fills a fresh table.
    ''' SqlDataAdapter.Fill opens a closed connection itself and closes it again afterwards.
    ''' </summary>
    Private Function FillTable(ByVal com As SqlCommand) As DataTable
        Dim dt As New DataTable
        com.Connection = ClsFunction.setcon
        Using adapter As New SqlDataAdapter(com)
            adapter.Fill(dt)
        End Using
        Return dt
    End Function
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Save()
    End Sub
    ''' <summary>
    ''' Reloads the grid with every document of the current organisation and fiscal year, in Id
    ''' order. If clearing the old data source throws, the refresh is abandoned without a message.
    ''' </summary>
    Private Sub DbShow()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        Dim da As New DataTable
        da = objDbfunctions.FunQry("select *  from P_SanadPardakhtMaliyat where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali='" & set_data.id_salmali & "'  order by Id    ", ClsFunction.DataType.DataTable)
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = da
        DataGridView1.Columns(0).DataPropertyName = "Id"
        DataGridView1.Columns(1).DataPropertyName = "Date"
        DataGridView1.Columns(2).DataPropertyName = "IdSanad"
        DataGridView1.Columns(3).DataPropertyName = "mah"
        DataGridView1.Columns(4).DataPropertyName = "Sal"
        DataGridView1.Columns(5).DataPropertyName = "MabBad"
        DataGridView1.Columns(6).DataPropertyName = "MabMaliyat"
        ' Removes the default highlight on the first row; the empty Catch covers an empty grid,
        ' where CurrentRow is Nothing.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Puts the form back into entry mode. It refreshes the grid, re-enables Id entry and BtnNew to
    ''' undo the lock Save applies, empties t1 and t3, and moves the cursor to the date box.
    ''' </summary>
    Private Sub Reset()
        DbShow()
        t1.Enabled = True
        BtnNew.Enabled = True

        t1.Text = " "
        t1.Clear()

        t3.Text = " "
        t3.Clear()

        t2.Focus()
    End Sub
    Private Sub BtnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNew.Click
        Reset()
    End Sub
    ''' <summary>
    ''' Blocks closing while t1 is disabled, which is the state after a save that was not followed
    ''' by a positive t3. Otherwise it copies the form's own code fields back into set_data's five
    ''' organisation codes and resets the fiscal year from DateSalentekhabi.
    ''' </summary>
    Private Sub Form_P_Pardakhte_Maliat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If t1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus()
            e.Cancel = True
            Exit Sub
        End If
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
    End Sub
    ''' <summary>
    ''' Enter moves focus to t1. F1 opens Form_Tarif_Deh_a only while t1 is enabled, after which
    ''' Reset reloads the grid and clears the entry boxes.
    ''' </summary>
    Private Sub TDeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.F1 And t1.Enabled = True Then
            Form_Tarif_Deh_a.ShowDialog()
            Reset()
        End If
    End Sub
    ''' <summary>
    ''' Escape closes the form, subject to the FormClosing lock. F2 starts a new entry only while
    ''' BtnNew is enabled, and F4 saves, with Save itself checking BtnSave. F5 calls delete and F8
    ''' calls edite.
    ''' </summary>
    Private Sub Form_P_Pardakhte_Maliat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F2 Then
            If BtnNew.Enabled = False Then
                Exit Sub
            End If
            Reset()
        End If
        If e.KeyCode = Keys.F4 Then
            Save()
        End If
        If e.KeyCode = Keys.F5 Then
            delete()
        End If
        If e.KeyCode = Keys.F8 Then
            edite()
        End If
    End Sub

End Class
