' Edits a record split into a header row in Darkhastkharid1 and line rows in Darkhastkharid2, both
' keyed by the number in t1 and the fiscal-year code. sabt1 writes the header from the form's text
' boxes, and sabt2 writes only the grid's current row; both do nothing unless t1 matches
' TextBox22. While the user works in DataGridView1, a cell click recomputes the item's quantity
' into t8 through check_tadad. test_code_kala resolves a typed item code against the kala table,
' filling in the item's name and codes or opening a picker. Closing the form leaves "-1" in t1, so
' the next Shown event starts a fresh record with ne().
Imports mivirel.modPublic
Imports calriro.ClsFunction

Partial Public Class Form_DarkhastKharid1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' j and k receive the row and column index of the current cell when test_code_kala rejects an
    ''' item code or finds more than one match, so the position survives the message box or picker
    ''' dialog.
    ''' </summary>
    Public j As Integer
    Dim s As String
    ''' <summary>
    ''' Numeric value a cell in column 4, 5 or 7 held before editing began, captured by
    ''' DataGridView1_CellBeginEdit; Val turns an empty or non-numeric cell into 0.
    ''' </summary>
    Dim mab As Decimal
    Dim k As Integer

    ''' <summary>
    ''' Shows the quantity computed by check_tadad for the current row's item, or stays empty when
    ''' that item has no matching kardaks_kala rows up to the form date.
    ''' </summary>
    Friend WithEvents t8 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Compared with t1 by sabt1 and sabt2, which write nothing when the two trimmed texts differ.
    ''' </summary>
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Updates the existing header row matched by code_g and salmali; it never inserts, so if no
    ''' row matches, the statement changes nothing and reports no error.
    ''' </summary>
    Private Sub sabt1()
        ' Both guards must pass: t1 must equal TextBox22 after trimming, and t1 must not be empty.
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then Exit Sub
        If t1.Text = "" Then Exit Sub
        With New SqlClient.SqlCommand
            .Connection = Form_voroda.con
            .CommandText = " update Darkhastkharid1 set DateHavale=@DateHavale,date=@date,sharh=@sharh,Code1D=@Code1D,Code2D=@Code2D,Code1M=@Code1M,Code2M=@Code2M,ShAndikator=@ShAndikator,DateAndikator=@DateAndikator, g1=@g1, k1=@k1, m1=@m1, t11=@t11, t21=@t21, v11=@v11, v21=@v21, foroshandeh=@foroshandeh, foroshandehadress=@foroshandehadress where code_g=@code_g    and salmali=@salmali "
            .CommandType = CommandType.Text
            .Parameters.AddWithValue("@code_g", t1.Text)
            .Parameters.AddWithValue("@salmali", codesalmali)
            .Parameters.AddWithValue("@DateHavale", Trim(th.Text))
            .Parameters.AddWithValue("@date", Trim(t2.Text))
            .Parameters.AddWithValue("@sharh", Trim(t7.Text))
            .Parameters.AddWithValue("@Code1D", Code1D)
            .Parameters.AddWithValue("@Code2D", Code2D)
            .Parameters.AddWithValue("@Code1M", Code1M)
            .Parameters.AddWithValue("@Code2M", Code2M)
            .Parameters.AddWithValue("@ShAndikator", Trim(TextBox1.Text))
            ' The date typed in TextBox2 is stored as entered, without conversion, but only when
            ' ShamsiToMiladi turns it into a valid date; otherwise an empty string is stored.
            If IsDate(ShamsiToMiladi(Trim(TextBox2.Text))) = False Then
                .Parameters.AddWithValue("@DateAndikator", "")
            Else
                .Parameters.AddWithValue("@DateAndikator", Trim(TextBox2.Text))
            End If
            .Parameters.AddWithValue("@g1", code_g)
            .Parameters.AddWithValue("@k1", code_k)
            .Parameters.AddWithValue("@m1", code_m)
            .Parameters.AddWithValue("@t11", code_t1)
            .Parameters.AddWithValue("@t21", code_t2)
            .Parameters.AddWithValue("@v11", code_v1)
            .Parameters.AddWithValue("@v21", code_v2)
            .Parameters.AddWithValue("@foroshandeh", Trim(ttt1.Text))
            .Parameters.AddWithValue("@foroshandehadress", Trim(ttt2.Text))
            ' Any failure of the update is shown to the user, and the header is not saved.
            Try
                .ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End With
    End Sub
    ''' <summary>
    ''' Writes the grid's current row back to Darkhastkharid2, matching the line by code_g, salmali
    ''' and the row number r taken from cell 0. Other rows edited in the grid are not saved by this
    ''' call.
    ''' </summary>
    Private Sub sabt2()
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then Exit Sub
        ' SQL errors are shown to the user; any other exception, such as a cell whose Value is
        ' Nothing so that ToString throws, ends the save with no message and no update.
        Try
            If DataGridView1.DisplayedColumnCount(True) > 0 Then
                With New SqlClient.SqlCommand
                    .Connection = Form_voroda.con
                    ' r is matched as text built from Val of cell 0, so a cell holding " 3" or
                    ' "3.0" matches the row where r is '3'.
                    .CommandText = " update Darkhastkharid2 set m11=@m11, m21=@m21, m31=@m31, m12=@m12, m22=@m22, m32=@m32, m13=@m13, m23=@m23, m33=@m33, m14=@m14, m24=@m24, m34=@m34,code_k=@code_k,tadad=@tadad,mab_v=@mab_v,code_g_k=@code_g_k,code_m_k=@code_m_k,Moshakhasat=@Moshakhasat,Tozihat=@Tozihat, g1=@g1, k1=@k1, m1=@m1, t11=@t11 ,  t21=@t21 ,  v11=@v11 ,  v21=@v21 ,  g2=@g2 ,  k2=@k2 ,  m2=@m2 ,  t12=@t12 ,  t22=@t22 ,  v12=@v12 ,  v22=@v22 ,  g3=@g3 ,  k3=@k3 ,  m3=@m3 ,  t13=@t13 ,  t23=@t23 ,  v13=@v13 ,  v23=@v23 ,  g4=@g4 ,  k4=@k4 ,  m4=@m4,  t14=@t14 ,     t24=@t24 ,  v14=@v14 ,  v24=@v24 ,  code_h1=@code_h1 ,  code_h2=@code_h2 ,  code_h3=@code_h3 ,  code_h4=@code_h4   where code_g=@code_g and  salmali=@salmali and r='" & Val(DataGridView1.CurrentRow.Cells(0).Value) & "' "
                    .CommandType = CommandType.Text
                    .Parameters.AddWithValue("@code_g", t1.Text)
                    .Parameters.AddWithValue("@salmali", codesalmali)
                    ' Cells 43 to 54 hold the twelve numeric m values, three per group for groups
                    ' 1 to 4, each passed through Val so that blank or non-numeric text becomes 0.
                    .Parameters.AddWithValue("@m11", Val(DataGridView1.CurrentRow.Cells(43).Value.ToString))
                    .Parameters.AddWithValue("@m21", Val(DataGridView1.CurrentRow.Cells(44).Value.ToString))
                    .Parameters.AddWithValue("@m31", Val(DataGridView1.CurrentRow.Cells(45).Value.ToString))
                    .Parameters.AddWithValue("@m12", Val(DataGridView1.CurrentRow.Cells(46).Value.ToString))
                    .Parameters.AddWithValue("@m22", Val(DataGridView1.CurrentRow.Cells(47).Value.ToString))
                    .Parameters.AddWithValue("@m32", Val(DataGridView1.CurrentRow.Cells(48).Value.ToString))
                    .Parameters.AddWithValue("@m13", Val(DataGridView1.CurrentRow.Cells(49).Value.ToString))
                    .Parameters.AddWithValue("@m23", Val(DataGridView1.CurrentRow.Cells(50).Value.ToString))
                    .Parameters.AddWithValue("@m33", Val(DataGridView1.CurrentRow.Cells(51).Value.ToString))
                    .Parameters.AddWithValue("@m14", Val(DataGridView1.CurrentRow.Cells(52).Value.ToString))
                    .Parameters.AddWithValue("@m24", Val(DataGridView1.CurrentRow.Cells(53).Value.ToString))
                    .Parameters.AddWithValue("@m34", Val(DataGridView1.CurrentRow.Cells(54).Value.ToString))
                    .Parameters.AddWithValue("@code_k", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
                    .Parameters.AddWithValue("@tadad", Val(DataGridView1.CurrentRow.Cells(4).Value.ToString))
                    .Parameters.AddWithValue("@mab_v", Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                    .Parameters.AddWithValue("@code_g_k", Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString))
                    .Parameters.AddWithValue("@code_m_k", Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString))
                    .Parameters.AddWithValue("@Moshakhasat", DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim)
                    .Parameters.AddWithValue("@Tozihat", DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim)
                    ' Cells 15 to 42 are read as four groups of seven consecutive columns (g, k,
                    ' m, t1, t2, v1, v2), one group for each suffix 1 to 4; for example, group 2
                    ' starts at cell 22.
                    .Parameters.AddWithValue("@g1", DataGridView1.CurrentRow.Cells(15).Value.ToString.Trim)
                    .Parameters.AddWithValue("@k1", DataGridView1.CurrentRow.Cells(16).Value.ToString.Trim)
                    .Parameters.AddWithValue("@m1", DataGridView1.CurrentRow.Cells(17).Value.ToString.Trim)
                    .Parameters.AddWithValue("@t11", DataGridView1.CurrentRow.Cells(18).Value.ToString.Trim)
                    .Parameters.AddWithValue("@t21", DataGridView1.CurrentRow.Cells(19).Value.ToString.Trim)
                    .Parameters.AddWithValue("@v11", DataGridView1.CurrentRow.Cells(20).Value.ToString.Trim)
                    .Parameters.AddWithValue("@v21", DataGridView1.CurrentRow.Cells(21).Value.ToString.Trim)
                    .Parameters.AddWithValue("@g2", DataGridView1.CurrentRow.Cells(22).Value.ToString.Trim)
                    .Parameters.AddWithValue("@k2", DataGridView1.CurrentRow.Cells(23).Value.ToString.Trim)
                    .Parameters.AddWithValue("@m2", DataGridView1.CurrentRow.Cells(24).Value.ToString.Trim)
                    .Parameters.AddWithValue("@t12", DataGridView1.CurrentRow.Cells(25).Value.ToString.Trim)
                    .Parameters.AddWithValue("@t22", DataGridView1.CurrentRow.Cells(26).Value.ToString.Trim)
                    .Parameters.AddWithValue("@v12", DataGridView1.CurrentRow.Cells(27).Value.ToString.Trim)
                    .Parameters.AddWithValue("@v22", DataGridView1.CurrentRow.Cells(28).Value.ToString.Trim)
                    .Parameters.AddWithValue("@g3", DataGridView1.CurrentRow.Cells(29).Value.ToString.Trim)
                    .Parameters.AddWithValue("@k3", DataGridView1.CurrentRow.Cells(30).Value.ToString.Trim)
                    .Parameters.AddWithValue("@m3", DataGridView1.CurrentRow.Cells(31).Value.ToString.Trim)
                    .Parameters.AddWithValue("@t13", DataGridView1.CurrentRow.Cells(32).Value.ToString.Trim)
                    .Parameters.AddWithValue("@t23", DataGridView1.CurrentRow.Cells(33).Value.ToString.Trim)
                    .Parameters.AddWithValue("@v13", DataGridView1.CurrentRow.Cells(34).Value.ToString.Trim)
                    .Parameters.AddWithValue("@v23", DataGridView1.CurrentRow.Cells(35).Value.ToString.Trim)
                    .Parameters.AddWithValue("@g4", DataGridView1.CurrentRow.Cells(36).Value.ToString.Trim)
                    .Parameters.AddWithValue("@k4", DataGridView1.CurrentRow.Cells(37).Value.ToString.Trim)
                    .Parameters.AddWithValue("@m4", DataGridView1.CurrentRow.Cells(38).Value.ToString.Trim)
                    .Parameters.AddWithValue("@t14", DataGridView1.CurrentRow.Cells(39).Value.ToString.Trim)
                    .Parameters.AddWithValue("@t24", DataGridView1.CurrentRow.Cells(40).Value.ToString.Trim)
                    .Parameters.AddWithValue("@v14", DataGridView1.CurrentRow.Cells(41).Value.ToString.Trim)
                    .Parameters.AddWithValue("@v24", DataGridView1.CurrentRow.Cells(42).Value.ToString.Trim)
                    ' Cells 7 to 10 supply code_h1 to code_h4 in order, and they sit between the
                    ' cells used for mab_v (5) and Tozihat (11).
                    .Parameters.AddWithValue("@code_h1", DataGridView1.CurrentRow.Cells(7).Value.ToString.Trim)
                    .Parameters.AddWithValue("@code_h2", DataGridView1.CurrentRow.Cells(8).Value.ToString.Trim)
                    .Parameters.AddWithValue("@code_h3", DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim)
                    .Parameters.AddWithValue("@code_h4", DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim)
                    .ExecuteNonQuery()
                End With
            End If
        Catch ex As SqlClient.SqlException
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Closing is allowed when TextBox10 has text, when t1 is empty or when the grid has no rows.
    ''' Otherwise the user is told the numbered form is not registered, and the close is cancelled.
    ''' </summary>
    Private Sub Form_Gabz_Anbar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Trim(TextBox10.Text) <> "" Or Trim(t1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & Me.t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
        ' Leaving "-1" here makes Form_Gabz_Anbar_Shown call ne() the next time this form instance
        ' is shown.
        t1.Text = "-1"
    End Sub
    ''' <summary>
    ''' Runs each time the form is shown: it starts a new record if none is loaded, then picks the
    ''' record number from whichever listing form is visible, and refreshes the CopyHD flag.
    ''' </summary>
    Private Sub Form_Gabz_Anbar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim dataGridViewCellStyle1 As New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle2 As New System.Windows.Forms.DataGridViewCellStyle
        Dim dataGridViewCellStyle3 As New System.Windows.Forms.DataGridViewCellStyle

        dataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        dataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = dataGridViewCellStyle2

        dataGridViewCellStyle3.Format = "c"
        dataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight

        ' Either an empty t1 or the "-1" left by FormClosing counts as having no record loaded.
        If Trim(t1.Text) = "" Or Trim(t1.Text) = "-1" Then ne()
        t2.SelectAll()
        ' Any error from closing this other form, for example when it is not open, is ignored.
        Try : Form_entakhab_anbar_a1.Close() : Catch ex As Exception : End Try
        Try
            ' The four checks run in order, and each visible form overwrites t1, so the last
            ' visible one wins. The number comes from that form's current-row cell 1, or cell 3
            ' for Form_moro_anbarmval. An exception stops the remaining checks and leaves t1 as it
            ' is.
            If Form_Gabz_Anbar_riyali_amvalSanad1.Visible = True Then t1.Text = Val(Form_Gabz_Anbar_riyali_amvalSanad1.DataGridView1.CurrentRow.Cells(1).Value.ToString)
            If Form_Gabz_Anbar_riyali1.Visible = True Then t1.Text = Val(Form_Gabz_Anbar_riyali1.DataGridView1.CurrentRow.Cells(1).Value.ToString)
            If Form_entakhab_DarkhatA.Visible = True Then t1.Text = Val(Form_entakhab_DarkhatA.GridEX1.CurrentRow.Cells(1).Value.ToString)
            If Form_moro_anbarmval.Visible = True Then t1.Text = Val(Form_moro_anbarmval.DataGridView1.CurrentRow.Cells(3).Value.ToString)
        Catch ex As Exception
        End Try
        t2.Focus()

        Dim tbl1 As New DataTable
        ' CopyHD is reset first, so it ends True only when sabt_asnad currently holds at least one
        ' row with CopyHD='1'.
        CopyHD = False
        tbl1 = objDbfunctions.FunQry("select CopyHD from sabt_asnad where CopyHD='1'  ", DataType.DataTable)
        If tbl1.Rows.Count > 0 Then CopyHD = True
    End Sub
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ne()
    End Sub
    ''' <summary>
    ''' Both buttons close the form through Me.Close, so the FormClosing check can still cancel the
    ''' close.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Computes the quantity of the current row's item, identified by cells 12 and 13, for the
    ''' fiscal year in Form_main.TextBox5 and for dates up to t2, and writes it to t8. Errors are
    ''' swallowed, leaving t8 unchanged.
    ''' </summary>
    Private Function check_tadad() As Boolean
        Try
            Dim tbl11 As New DataTable, s1 As String

            s1 = ""
            ' The quantity is sum(Expr2 '2') − sum('10') + sum('1') + sum('4') − sum('8'), each
            ' sum read as 0 when no rows match. For example, sums of 50, 5, 10, 0 and 20 give
            ' 50−5+10+0−20 = 35. The dates are compared as strings, with any single quote doubled.
            s1 = s1 & "(  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & "  and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='2' and date<='" & t2.Text.Trim.Replace("'", "''") & "'  )"
            s1 = s1 & "-(  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & " and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='10' and date<='" & t2.Text.Trim.Replace("'", "''") & "' )"
            s1 = s1 & " + (  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & "  and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='1' and date<='" & t2.Text.Trim.Replace("'", "''") & "' )"
            s1 = s1 & "+(  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & "  and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='4' and date<='" & t2.Text.Trim.Replace("'", "''") & "' )"
            s1 = s1 & "-(  SELECT     case when   SUM(tadad) is not null then SUM(tadad) else 0 end AS tadad  FROM   kardaks_kala  where salmali=" & Val(Form_main.TextBox5.Text) & "  and code_k_g=a.code_k_g and  code_k_k=a.code_k_k and Expr2='8'  and date<='" & t2.Text.Trim.Replace("'", "''") & "')"

            ' The outer query returns the same total once for each matching kardaks_kala row, so
            ' only the first row is read. Cells 12 and 13 go through Val, so a code such as "012"
            ' is matched as '12'.
            tbl11 = objDbfunctions.FunQry(" SELECT  ( " & s1 & ") AS tadad FROM kardaks_kala as a where     salmali=" & Val(Form_main.TextBox5.Text).ToString & "  and code_k_g='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString).ToString & "' and code_k_k='" & Val(DataGridView1.CurrentRow.Cells(13).Value.ToString).ToString & "' and date<='" & t2.Text.Trim.Replace("'", "''") & "'", DataType.DataTable)
            ' No rows means the item has no movement up to the form date, and t8 is blanked rather
            ' than set to 0.
            If tbl11.Rows.Count > 0 Then
                t8.Text = Val(tbl11.Rows(0)(0).ToString)
            Else
                t8.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Captures the numeric value of a column 4, 5 or 7 cell into mab before the user changes it.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        If Me.DataGridView1.CurrentCell.ColumnIndex = 4 Or Me.DataGridView1.CurrentCell.ColumnIndex = 5 Or Me.DataGridView1.CurrentCell.ColumnIndex = 7 Then
            mab = Val(Convert.ToString(DataGridView1.CurrentCell.Value))
        End If
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' Restores the blue selection that test_code_kala turns white after an unknown item
            ' code.
            Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            If DataGridView1.DisplayedRowCount(True) > 0 Then If DataGridView1.CurrentCell.ColumnIndex = 0 Then DataGridView1.CurrentRow.Selected = True
            ' The quantity in t8 is refreshed on every click while any row is displayed;
            ' exceptions from this are ignored.
            If DataGridView1.DisplayedRowCount(True) > 0 Then check_tadad()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the code typed in cell 1 among the kala rows of this fiscal year whose code1 is a
    ''' groh_kala code. It returns True only when exactly one item matches, then fills in cells 2,
    ''' 12 and 13. Zero or several matches clear those cells and return False.
    ''' </summary>
    Private Function test_code_kala() As Boolean
        Try
            Dim cm As New SqlClient.SqlDataAdapter, ds As New DataSet

            cm.SelectCommand = New SqlClient.SqlCommand
            cm.SelectCommand.Connection = Form_voroda.con
            cm.SelectCommand.CommandText = "SELECT * FROM kala where  ( salmali=@salmali) and code1 in ( select code from groh_kala where  salmali=@salmali  ) "
            cm.SelectCommand.CommandType = CommandType.Text
            cm.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            cm.Fill(ds, "kala")
            Dim found As Integer, satr As Integer = 0, tedad As Integer = 0
            For i = 0 To ds.Tables("kala").Rows.Count - 1
                ' A match compares the trimmed group code followed by the item code with cell 1.
                ' For example, group "1" with item "23" and group "12" with item "3" both read as
                ' "123", so tedad becomes 2.
                If Trim(Trim(ds.Tables("kala").Rows(i).Item(0).ToString) & Trim(ds.Tables("kala").Rows(i).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) Then
                    found = 1
                    satr = i
                    tedad = tedad + 1
                End If
            Next
            ' Zero matches: j and k keep the cell position, an error message is shown, and cells
            ' 1, 2, 12 and 13 are reset so the row holds no item.
            If found = 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(1).Value = 0 : DataGridView1.CurrentRow.Cells(2).Value = "" : DataGridView1.CurrentRow.Cells(12).Value = 0 : DataGridView1.CurrentRow.Cells(13).Value = 0
                test_code_kala = False
            ElseIf tedad = 1 Then
                DataGridView1.CurrentRow.Cells(2).Value = Trim(ds.Tables("kala").Rows(satr).Item(2).ToString)
                DataGridView1.CurrentRow.Cells(12).Value = Trim(ds.Tables("kala").Rows(satr).Item(0).ToString)
                DataGridView1.CurrentRow.Cells(13).Value = Trim(ds.Tables("kala").Rows(satr).Item(1).ToString)
                test_code_kala = True
            Else
                ' Several matches: the picker is given a filter on the numeric value of cell 1,
                ' and the row's cells are cleared before the dialog opens.
                Form_select_kalaa.s = " and code_k=" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & " "
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                test_code_kala = False
                DataGridView1.CurrentRow.Cells(2).Value = ""
                DataGridView1.CurrentRow.Cells(1).Value = 0
                DataGridView1.CurrentRow.Cells(12).Value = 0
                DataGridView1.CurrentRow.Cells(13).Value = 0
                ' The picker opens modally, so this method returns False only after the user
                ' closes it.
                Form_select_kalaa.ShowDialog()
            End If
            ds = Nothing
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Function
End Class
