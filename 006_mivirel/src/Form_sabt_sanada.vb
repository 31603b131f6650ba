' Lists the fiscal year's unposted vouchers in DataGridView2 when the window is shown, so that one
' can be chosen as the target of a cheque or document posting. It can also open a new voucher for
' that purpose. The Shown handler can narrow the list to vouchers dated no earlier than the latest
' ticked cheque on an open cheque window. It then makes current the row whose date matches the
' calling window, and making a cell current highlights its row through CellEnter. sabt_sanad_jadid
' runs sanad_jadid, then a posting routine passed in as a delegate, then a cleanup delete; each
' ne_ method supplies one routine. sanad_jadid adds its row through the grid's DataView, so the
' Shown handler must have bound that view first.
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    Private con As SqlClient.SqlConnection

    Private Sub Form18_e_sanad_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim dgvcs As New Windows.Forms.DataGridViewCellStyle



        dgvcs.BackColor = Color.WhiteSmoke
        DataGridView2.AlternatingRowsDefaultCellStyle = dgvcs
        Try


        Catch ex As Exception

        End Try

        Dim da9 As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim i As Integer
        da9.SelectCommand = New SqlClient.SqlCommand
        da9.SelectCommand.Connection = Form_voroda.con
        ' The default query takes every voucher of the year not yet marked posted; a Nothing
        ' codesalmali is sent as an empty string.
        da9.SelectCommand.CommandText = "SELECT code_s,date FROM  sanad1  where sabt='false' and  salmali=@salmali"
        da9.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        ' @date is declared even though the default text does not use it, so the cheque branches
        ' below only need to swap the text and set the value.
        da9.SelectCommand.Parameters.AddWithValue("@date", "")

        If Form_chek_moshtary_a.Visible = True Then
            ' Narrowing happens only on the second tab with mode 4; every other case keeps the
            ' full list.
            If Form_chek_moshtary_a.TabControl1.SelectedTab.Name = "TabPage2" And Trim(Form_chek_moshtary_a.TextBox13.Text) = "4" Then

                Dim akharin_tarikh As String = ""
                If Form_chek_moshtary_a.DataGridView2.Rows.Count > 0 Then
                    For i = 0 To Form_chek_moshtary_a.DataGridView2.Rows.Count - 1


                        ' Only ticked rows count. akharin_tarikh keeps the largest trimmed text value, so
                        ' with none ticked it stays empty.
                        If Form_chek_moshtary_a.DataGridView2.Rows(i).Cells(7).Value = True Then
                            ' This compares text, not dates, so the order is right only when every
                            ' value has the same width; for example, "9" sorts after "10".
                            If Trim(Form_chek_moshtary_a.DataGridView2.Rows(i).Cells(3).Value.ToString) >= akharin_tarikh Then
                                akharin_tarikh = Trim(Form_chek_moshtary_a.DataGridView2.Rows(i).Cells(3).Value.ToString)
                            End If
                        End If

                    Next
                End If
                ' With nothing ticked, @date stays empty and every date text is >= empty, so the
                ' result matches the default query.
                da9.SelectCommand.CommandText = "SELECT code_s,date FROM  sanad1  where sabt='false' and date >=@date and  salmali=@salmali"
                da9.SelectCommand.Parameters("@date").Value = akharin_tarikh
            End If
        End If
        ' The same narrowing applies for company cheques, keyed on mode 2 with no tab check.
        If Form_chek_sherkat_a.Visible = True And Form_chek_sherkat_a.TextBox13.Text = "2" Then

            Dim akharin_tarikh As String = ""
            If Form_chek_sherkat_a.DataGridView1.Rows.Count > 0 Then
                For i = 0 To Form_chek_sherkat_a.DataGridView1.Rows.Count - 1


                    If Form_chek_sherkat_a.DataGridView1.Rows(i).Cells(7).Value = True Then
                        If Trim(Form_chek_sherkat_a.DataGridView1.Rows(i).Cells(3).Value.ToString) >= akharin_tarikh Then
                            akharin_tarikh = Trim(Form_chek_sherkat_a.DataGridView1.Rows(i).Cells(3).Value.ToString)
                        End If
                    End If

                Next
            End If
            da9.SelectCommand.CommandText = "SELECT code_s,date FROM  sanad1  where sabt='false' and date >=@date and  salmali=@salmali"
            da9.SelectCommand.Parameters("@date").Value = akharin_tarikh
        End If

        da9.SelectCommand.CommandType = CommandType.Text
        ' Fill opens the shared connection if it is closed and returns it to the state it found it
        ' in.
        da9.Fill(ds, "sanad1")
        DataGridView2.AutoGenerateColumns = False
        Dim dv As New DataView(ds.Tables("sanad1"))
        ' Sorting by code_s keeps vouchers in number order, and a row added later to the view's
        ' table also lands in that order.
        dv.Sort = "code_s"
        DataGridView2.DataSource = dv
        ' AutoGenerateColumns is off, so the designer columns only get their data names here:
        ' column 0 is the number and column 1 the date, which the matching loops below read.
        DataGridView2.Columns(0).DataPropertyName = "code_s"
        DataGridView2.Columns(1).DataPropertyName = "date"
        ds = Nothing

        Me.ActiveControl = DataGridView2

        ' pid stays -1 unless some loop finds a row whose date matches. With several matches, the
        ' loop does not stop, so the last row scanned stays current.
        Dim pid As Integer = -1

        ' Each visible document window offers its date in TextBox2, and the voucher with that date
        ' becomes current.
        If Form_factor_kharid_a.Visible = True Then
            For i = 0 To DataGridView2.Rows.Count - 1
                If Trim(Form_factor_kharid_a.TextBox2.Text) = Trim(DataGridView2.Rows(i).Cells(1).Value.ToString) Then

                    DataGridView2.CurrentCell = DataGridView2.Rows(i).Cells(0)
                    pid = 1

                End If

            Next

        End If
        If Form_factor_b_kharid_A.Visible = True Then
            For i = 0 To DataGridView2.Rows.Count - 1
                If Trim(Form_factor_b_kharid_A.TextBox2.Text) = Trim(DataGridView2.Rows(i).Cells(1).Value.ToString) Then

                    DataGridView2.CurrentCell = DataGridView2.Rows(i).Cells(0)
                    pid = 1

                End If

            Next
        End If

        If Form_factor_forosh_a.Visible = True Then
            For i = 0 To DataGridView2.Rows.Count - 1
                If Trim(Form_factor_forosh_a.TextBox2.Text) = Trim(DataGridView2.Rows(i).Cells(1).Value.ToString) Then

                    DataGridView2.CurrentCell = DataGridView2.Rows(i).Cells(0)
                    pid = 1

                End If

            Next

        End If
        If Form_factor_b_forosh_a.Visible = True Then
            For i = 0 To DataGridView2.Rows.Count - 1
                If Trim(Form_factor_b_forosh_a.TextBox2.Text) = Trim(DataGridView2.Rows(i).Cells(1).Value.ToString) Then

                    DataGridView2.CurrentCell = DataGridView2.Rows(i).Cells(0)
                    pid = 1

                End If

            Next

        End If

        If Form_havala_masraf_dakhalia.Visible = True Then
            For i = 0 To DataGridView2.Rows.Count - 1
                If Trim(Form_havala_masraf_dakhalia.TextBox2.Text) = Trim(DataGridView2.Rows(i).Cells(1).Value.ToString) Then

                    DataGridView2.CurrentCell = DataGridView2.Rows(i).Cells(0)
                    pid = 1

                End If

            Next

        End If
        If Form_daryaft_a.Visible = True Then
            For i = 0 To DataGridView2.Rows.Count - 1
                If Trim(Form_daryaft_a.TextBox2.Text) = Trim(DataGridView2.Rows(i).Cells(1).Value.ToString) Then

                    DataGridView2.CurrentCell = DataGridView2.Rows(i).Cells(0)
                    pid = 1

                End If

            Next

        End If
        If Form_pardakhta.Visible = True Then
            For i = 0 To DataGridView2.Rows.Count - 1
                If Trim(Form_pardakhta.TextBox2.Text) = Trim(DataGridView2.Rows(i).Cells(1).Value.ToString) Then

                    DataGridView2.CurrentCell = DataGridView2.Rows(i).Cells(0)
                    pid = 1

                End If

            Next

        End If

        ' Cheque windows match on Form_main.data1 instead. The Try absorbs a failure while reading
        ' a cell and leaves whatever row was current.
        If Form_chek_moshtary_a.Visible = True Or Form_chek_sherkat_a.Visible = True Or Form_chek_moshtary_a.Visible = True Then
            Try
                For i = 0 To DataGridView2.Rows.Count - 1
                    If Trim(DataGridView2.Rows(i).Cells(1).Value.ToString) = RTrim(Form_main.data1) Then

                        DataGridView2.CurrentCell = DataGridView2.Rows(i).Cells(0)
                        pid = 1

                    End If

                Next

            Catch ex As Exception

            End Try
        End If

        Try

            ' When nothing matched, the grid's automatic first row is unhighlighted so that no
            ' voucher looks chosen. On an empty grid CurrentRow is Nothing, and the Catch swallows
            ' the error.
            If pid = -1 Then
                DataGridView2.CurrentRow.Selected = False

            End If
        Catch ex As Exception

        End Try


        Try
            ' This match does not set pid and runs after the unhighlighting, so it can still make
            ' a row current and highlighted through CellEnter.
            If Form_sanad_aftatahe_a.Visible = True Then
                For i = 0 To DataGridView2.Rows.Count - 1
                    If Trim(Form_sanad_aftatahe_a.TextBox3.Text) = Trim(DataGridView2.Rows(i).Cells(1).Value.ToString) Then

                        DataGridView2.CurrentCell = DataGridView2.Rows(i).Cells(0)

                    End If

                Next

            End If
        Catch ex As Exception

        End Try

        Me.Focus()
    End Sub

    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        ' Highlights the whole row of the entered cell, which is how setting CurrentCell elsewhere
        ' in this form shows the chosen voucher.
        DataGridView2.CurrentRow.Selected = True
    End Sub

    ''' <summary>
    ''' Opens a new voucher dated today (Form_main.data1), as ne_sabt_chek_moshtary1 does, for a
    ''' cheque posting that gets a voucher of its own (F2). The date may not precede the year's last
    ''' voucher. The new voucher becomes the current row of DataGridView2, so the posting routine of
    ''' the chosen-voucher case then writes its lines onto it, numbered from 1. When that posting
    ''' fails, its own transaction rolls its lines back and sabt_sanad_jadid deletes the header.
    ''' </summary>
    Private Function sanad_jadid() As Boolean
        Dim tarikh As String = RTrim(Form_main.data1)
        Dim da As New SqlClient.SqlDataAdapter("SELECT max(date), max(code_s) FROM sanad1 where salmali=@salmali", Form_voroda.con)
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim dt As New DataTable
        da.Fill(dt)
        ' This is a text comparison. On a year with no vouchers both maxima are NULL and read as
        ' empty, so any date passes and the new number below is 1.
        If tarikh < dt.Rows(0)(0).ToString Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Dim dv As DataView = TryCast(DataGridView2.DataSource, DataView)
        ' Without the bound view there is no table to add the new row to, so nothing is inserted.
        If dv Is Nothing Then Return False
        ' For example, if the largest voucher number is 57, the new one is 58.
        Dim code_s As Integer = Val(dt.Rows(0)(1).ToString) + 1
        Dim cmd As New SqlClient.SqlCommand("insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati)", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd.Parameters.AddWithValue("@code_s", code_s)
        cmd.Parameters.AddWithValue("@date", tarikh)
        cmd.Parameters.AddWithValue("@sharh", "")
        cmd.Parameters.AddWithValue("@taraz", False)
        cmd.Parameters.AddWithValue("@sabt", False)
        cmd.Parameters.AddWithValue("@sabt_gati", False)
        ' The header is created unposted and not final, with an empty description, so it appears
        ' in this same list.
        cmd.ExecuteNonQuery()
        ' Adding to the view's table instead of refilling keeps the grid's other rows, and the
        ' view's sort places the new row by its number.
        dv.Table.Rows.Add(code_s, tarikh)
        ' Val compares the cell text as a number. The matching row is made current, and CellEnter
        ' highlights it; if no row matches, the result is False even though the header was already
        ' inserted.
        For Each r As DataGridViewRow In DataGridView2.Rows
            If Val(Convert.ToString(r.Cells(0).Value)) = code_s Then
                DataGridView2.CurrentCell = r.Cells(0)
                Return True
            End If
        Next
        Return False
    End Function

    ' F2 on the cheque windows: the same postings as for a chosen voucher, onto a new one. A posting
    ' that fails leaves no empty voucher: the new header, left with no line, is deleted again and
    ' taken off the grid.
    Private Sub sabt_sanad_jadid(ByVal sabt_chek As Action)
        If Not sanad_jadid() Then Exit Sub
        ' The row and number are captured before the posting runs, so the cleanup targets the new
        ' header even if the posting moves the current row.
        Dim row As DataRowView = CType(DataGridView2.CurrentRow.DataBoundItem, DataRowView)
        Dim code_s As Integer = Val(Convert.ToString(DataGridView2.CurrentRow.Cells(0).Value))
        sabt_chek()
        ' NOT EXISTS turns the delete into a no-op once the posting has written any sanad2 line
        ' for this voucher, so only a header left empty is removed.
        Dim cmd As New SqlClient.SqlCommand("delete from sanad1 where salmali=@salmali and code_s=@code_s and not exists (select * from sanad2 where salmali=@salmali and code_s=@code_s)", Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd.Parameters.AddWithValue("@code_s", code_s)
        ' The row was added and never accepted, so Delete removes it from the table at once and it
        ' leaves the grid.
        If cmd.ExecuteNonQuery() > 0 Then row.Delete()
    End Sub

    ''' <summary>
    ''' Each ne_ method differs from the others only in the posting routine it hands to the
    ''' new-voucher flow.
    ''' </summary>
    Private Sub ne_sabt_chek_moshtary_vosol_nazdbank()
        sabt_sanad_jadid(AddressOf sabt_chek_moshtary_vosol_nazdbank)
    End Sub

    Private Sub ne_sabt_chek_moshtary_bargasht_nazdebank()
        sabt_sanad_jadid(AddressOf sabt_chek_moshtary_bargasht_nazdebank)
    End Sub

    Private Sub ne_sabt_chek_moshtary_bargasht_vagozarshode()
        sabt_sanad_jadid(AddressOf sabt_chek_moshtary_bargasht_vagozarshode)
    End Sub

    Private Sub ne_sabt_chek_shercat_vodol()
        sabt_sanad_jadid(AddressOf sabt_chek_shercat_vodol)
    End Sub
End Class
