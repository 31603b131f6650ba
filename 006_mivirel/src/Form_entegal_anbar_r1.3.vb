' Handles keyboard-driven entry of a stock movement between two warehouse codes. As they are
' typed, the source code in TextBox6 and the destination code in TextBox8 are resolved to names
' from the anbar table, and Enter on the destination saves the header and moves focus into the
' item grid. Grid editing works through KeyDown and KeyUp as a pair: KeyDown validates the item
' code, writes the row back through sabt2, may add a row, and stores i, j and k, which KeyUp reads
' to choose the next current cell. The writes in sabt1 and sabt2 only happen when TextBox1 matches
' TextBox22, and every query is filtered by codesalmali.
Imports System.Data.SqlClient
Partial Public Class Form_entegal_anbar_r1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by DataGridView1_KeyDown on Enter (0 when the current cell is on the last row, 1
    ''' otherwise) and read only by DataGridView1_KeyUp to pick the next cell.
    ''' </summary>
    Private i As Integer

    ''' <summary>
    ''' F1 sets TextBox9 to 2 and shows Form_entakhab_anbar_a1 modally, Up returns to the source
    ''' code box, and Enter or Down validates the destination, saves and moves into the grid.
    ''' </summary>
    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.F1 Then
            TextBox9.Text = "2"
            My.Forms.Form_entakhab_anbar_a1.ShowDialog()
        End If
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = Me.TextBox6
            ' Putting the caret at the end lets the user keep typing onto the existing source
            ' code.
            TextBox6.SelectionStart = Len(TextBox6.Text)
        End If

        ' TextBox3 holds the name found by TextBox8_TextChanged, so an empty name means the typed
        ' destination matched no anbar row; clearing TextBox8 reruns that lookup with code 0.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد انبار موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            TextBox8.Clear()

        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            ' The same code in both boxes is rejected; clearing TextBox8 refreshes TextBox3
            ' through its TextChanged lookup before the save check below reads it.
            If Trim(TextBox8.Text) = Trim(TextBox6.Text) And Trim(TextBox8.Text) <> "" Then
                TextBox8.Text = ""
                Pmsgbox.ShowMessage(1, "انبار مقصد نمی تواند با انبار مبدا یکی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        End If

        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBox3.Text) <> "" Then

            ' sabt1 is called again after the optional insert, so the header update is applied
            ' after insert or insert1 has run; neither call writes anything unless TextBox1 equals
            ' TextBox22.
            Call sabt1()

            ' An empty grid means no item rows yet: insert is used when TextBox1 holds no document
            ' code, insert1 when it holds one.
            If DataGridView1.Rows.Count < 1 And Trim(TextBox1.Text) = "" Then
                Call insert()
            End If
            If DataGridView1.Rows.Count < 1 And Trim(TextBox1.Text) <> "" Then
                Call insert1()
            End If
            Call sabt1()

            ' With at least one row and a resolved destination, focus jumps to the first cell of
            ' the first row so item entry can start.
            If DataGridView1.Rows.Count > 0 And Trim(TextBox3.Text) <> "" Then
                Me.ActiveControl = DataGridView1

                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)

            End If

        End If

    End Sub


    ''' <summary>
    ''' TextBox1 stays editable while TextBox10 holds a nonzero number, the document code is empty
    ''' or the grid has no rows. For example, TextBox1 = 5 with two rows and TextBox10 = 0 gives
    ''' Enabled = False.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or Me.DataGridView1.Rows.Count < 1 Then
            Me.TextBox1.Enabled = True

        Else
            Me.TextBox1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Each change to the source code queries anbar for that code within the current codesalmali
    ''' and shows column 1 of the first match in TextBox7, or clears it. Val reads leading digits
    ''' only, so 12a queries code 12 and empty text queries 0.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        Dim sda As New SqlDataAdapter
        Dim ds As New DataSet
        sda.SelectCommand = New SqlCommand
        sda.SelectCommand.Connection = My.Forms.Form_voroda.con
        sda.SelectCommand.CommandText = "SELECT * FROM anbar where code= " & Val(TextBox6.Text) & " and ( salmali='" & codesalmali & "')"
        sda.SelectCommand.CommandType = CommandType.Text
        sda.Fill(ds, "hasab_kol")
        If ds.Tables("hasab_kol").Rows.Count > 0 Then
            TextBox7.Text = Trim(ds.Tables("hasab_kol").Rows(0).Item(1))

        Else
            TextBox7.Text = ""

        End If
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Same lookup for the destination code; the resulting name in TextBox3 is what
    ''' TextBox8_KeyDown tests to decide whether the code exists.
    ''' </summary>
    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        Dim sda As New SqlDataAdapter
        Dim ds As New DataSet
        sda.SelectCommand = New SqlCommand
        sda.SelectCommand.Connection = My.Forms.Form_voroda.con
        sda.SelectCommand.CommandText = "SELECT * FROM anbar where code= " & Val(TextBox8.Text) & " and ( salmali='" & codesalmali & "')"
        sda.SelectCommand.CommandType = CommandType.Text
        sda.Fill(ds, "hasab_kol")
        If ds.Tables("hasab_kol").Rows.Count > 0 Then
            TextBox3.Text = Trim(ds.Tables("hasab_kol").Rows(0).Item(1))

        Else
            TextBox3.Text = ""

        End If
        ds = Nothing
    End Sub

    ''' <summary>
    ''' Writes the date from TextBox2 and both warehouse codes and names to every entegal_anbar row
    ''' whose code is TextBox1 in the current codesalmali. It does nothing unless TextBox1 and
    ''' TextBox22 hold the same trimmed text and TextBox1 is not empty.
    ''' </summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then


        Else

            If TextBox1.Text <> "" Then
                Dim cm = New SqlCommand
                cm.Connection = My.Forms.Form_voroda.con
                cm.CommandText = " update entegal_anbar set date=@date,code_a1=@code_a1,code_a2=@code_a2,name_a1=@name_a1,name_a2=@name_a2 where code=@code and salmali='" & codesalmali & "'"
                cm.CommandType = CommandType.Text
                cm.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
                cm.Parameters.AddWithValue("@code_a1", Val(TextBox6.Text))
                cm.Parameters.AddWithValue("@code_a2", Val(TextBox8.Text))
                cm.Parameters.AddWithValue("@name_a1", Trim(TextBox7.Text))
                cm.Parameters.AddWithValue("@name_a2", Trim(TextBox3.Text))
                cm.Parameters.AddWithValue("@code", TextBox1.Text)

                cm.ExecuteNonQuery()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Writes the current grid row back to the entegal_anbar row matched by document code,
    ''' codesalmali and the row number in cell 0, then recomputes totals: sum of tadad into
    ''' TextBox5, sum of mablag_k into TextBox4. Like sabt1, it does nothing when TextBox1 differs
    ''' from TextBox22.
    ''' </summary>
    Private Sub sabt2()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then


        Else

            ' The row update is skipped when no column is displayed. Cells 1 to 3, 7 and 8 are
            ' stored as trimmed text, and cells 4 to 6 as numbers through Val.
            If DataGridView1.DisplayedColumnCount(True) > 0 Then
                Dim cm = New SqlCommand
                cm.Connection = My.Forms.Form_voroda.con
                cm.CommandText = " update entegal_anbar set code_k=@code_k,name_k=@name_k,vahad=@vahad,tadad=@tadad,mablag_v=@mablag_v,mablag_k=@mablag_k,code_k_g=@code_k_g,code_k_k=@code_k_k   where code=@code and salmali='" & codesalmali & "' and r='" & Val(DataGridView1.CurrentRow.Cells(0).Value) & "'"
                cm.CommandType = CommandType.Text
                cm.Parameters.AddWithValue("@code_k", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
                cm.Parameters.AddWithValue("@name_k", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                cm.Parameters.AddWithValue("@vahad", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
                cm.Parameters.AddWithValue("@tadad", Val(DataGridView1.CurrentRow.Cells(4).Value.ToString))
                cm.Parameters.AddWithValue("@mablag_v", Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                cm.Parameters.AddWithValue("@mablag_k", Val(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                cm.Parameters.AddWithValue("@code_k_g", Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                cm.Parameters.AddWithValue("@code_k_k", Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                cm.Parameters.AddWithValue("@code", TextBox1.Text)
                cm.ExecuteNonQuery()

            End If
            Dim sda As New SqlDataAdapter
            Dim ds As New DataSet
            sda.SelectCommand = New SqlCommand
            sda.SelectCommand.Connection = My.Forms.Form_voroda.con
            ' SUM without GROUP BY returns one row even when no rows match; its NULLs become empty
            ' text through ToString, so both boxes are then cleared.
            sda.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  entegal_anbar where code=" & Val(TextBox1.Text) & " and salmali='" & codesalmali & "'"
            sda.SelectCommand.CommandType = CommandType.Text
            sda.Fill(ds, "factor_kh921")
            If ds.Tables("factor_kh921").Rows.Count > 0 Then
                TextBox5.Text = Trim(ds.Tables("factor_kh921").Rows(0).Item(0).ToString)

                TextBox4.Text = Trim(ds.Tables("factor_kh921").Rows(0).Item(1).ToString)

            End If

            ds = Nothing
        End If
    End Sub




    Private Sub DataGridView1_CellMouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseMove

    End Sub

    ''' <summary>
    ''' Only decides and saves on KeyDown; the actual cell move happens in DataGridView1_KeyUp,
    ''' which reads the i, j and k set here.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If DataGridView1.Rows.Count > 0 And Not DataGridView1.ReadOnly Then
            ' F1 in the item code column opens a lookup dialog: the group picker when
            ' ClsFunction.test_NomayeshKala is False, the item picker when it is True.
            If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then

                If Not ClsFunction.test_NomayeshKala() Then
                    My.Forms.Form_entakhab_goroh_kala_a.ShowDialog()
                Else
                    My.Forms.Form_entakhab_kala1.ShowDialog()

                End If

            End If

        End If

        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                ' The selection highlight is turned white while Enter is processed; KeyUp restores
                ' LightSkyBlue.
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                ' With 3 rows, Enter on row index 2 gives i = 0 and on row index 1 gives i = 1. By
                ' KeyUp, the grid's own Enter handling has moved a non-last row down one, and i =
                ' 1 tells KeyUp to look back up.
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                    i = 0
                Else
                    i = 1
                End If
                ' Only an item code cell that trims to empty or 0 is sent to test_code_kala here.
                If DataGridView1.CurrentCell.ColumnIndex = 1 And (Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "" Or Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "0") Then


                    Call test_code_kala()

                End If

                ' sabt2 runs before cell 6 is recomputed below, so it writes the amount the cell
                ' held when Enter was pressed.
                Call sabt2()

                ' A row is appended only from column 4 of the last row, with a name present and a
                ' nonzero amount in cell 6; after insert1 and db_show the cursor goes to column 0
                ' of the last row.
                If Not DataGridView1.ReadOnly And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 4 And Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) <> 0 Then
                    Call insert1()
                    Call db_show()
                    DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
                End If


                ' Amount is unit price (cell 5) times quantity (cell 4); for example, 2500 and 4
                ' give 10000. Non-numeric text counts as 0.
                DataGridView1.CurrentRow.Cells(6).Value = Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) * Val(DataGridView1.CurrentRow.Cells(4).Value.ToString)

                ' A zero amount in the quantity column stores this cell in j and k so that KeyUp
                ' returns the cursor here after the warning.
                If DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) = 0 Then

                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex


                    Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If

                ' Same for the price column, but without a message.
                If DataGridView1.CurrentCell.ColumnIndex = 5 And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) = 0 Then
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' On Enter, on the last row or row 0 the cursor steps one column right up to column 4. On
    ''' other rows it goes back up to the row Enter left and steps right, or from column 4 moves to
    ''' column 1 of the row Enter moved to. Column 3 then moves to 4, and column 2 to 4. For
    ''' example, column 1 on the last row steps to 2, then jumps to 4. A stored j/k cell overrides
    ''' all of this and j is reset to -1.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 5 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 5 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    ElseIf i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 5 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 3 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If

                    If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 2)
                    End If

                    If j > -1 Then

                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If

                End If


            End If
            ' check_tadad runs after any key release while rows are displayed, not only after
            ' Enter.
            If Me.DataGridView1.DisplayedRowCount(True) > 0 Then
                Call check_tadad()
            End If
        Catch ex As Exception

        End Try

        ' These F-key actions run outside the Try, so an exception from them is not swallowed
        ' here.
        If e.KeyCode = Keys.F4 Then Call sabt()
        If e.KeyCode = Keys.F5 Then Call del()
        If e.KeyCode = Keys.F8 Then Call b_sabt()
        If e.KeyCode = Keys.F2 Then Call ne()
        If e.KeyCode = Keys.F6 Then Call print()
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Clicking column 0 selects the whole row, and check_tadad runs on every click while rows are
    ''' displayed; exceptions are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                If DataGridView1.CurrentCell.ColumnIndex = 0 Then
                    DataGridView1.CurrentRow.Selected = True

                End If
            End If

            If Me.DataGridView1.DisplayedRowCount(True) > 0 Then
                Call check_tadad()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Checks the item code typed in column 1 against kala rows of this codesalmali whose code1 is
    ''' a groh_kala code with amval not '1'. Exactly one match fills the row and returns True. No
    ''' match, or several matches, clears the row, stores j/k and returns False, and several matches
    ''' also open Form_select_kalaa.
    ''' </summary>
    Private Function test_code_kala() As Boolean

        ' An exception is shown to the user, the row is cleared as for an unknown code and the
        ' result is False.
        Try

            Dim sdaa As New SqlDataAdapter
            Dim dss As New DataSet
            Dim found As Integer
            Dim m As Integer
            Dim satr As Integer
            Dim tedad As Integer
            sdaa.SelectCommand = New SqlCommand
            sdaa.SelectCommand.Connection = My.Forms.Form_voroda.con
            ' Every eligible kala row is fetched and matched in memory, so each check scans the
            ' whole filtered table.
            sdaa.SelectCommand.CommandText = " SELECT *    FROM kala where  ( salmali='" & codesalmali & "') and code1 in ( select code from groh_kala where  salmali='" & codesalmali & "'  and (amval<>'1' or amval is null)) "

            sdaa.SelectCommand.CommandType = CommandType.Text
            sdaa.Fill(dss, "kala")
            found = 0
            tedad = 0
            For m = 0 To dss.Tables("kala").Rows.Count - 1
                ' The key is trimmed column 0 followed by trimmed column 1; for example, 12 and
                ' 045 give 12045 to compare with the cell text. tedad counts matches and satr
                ' keeps the last matching index.
                If Trim(Trim(dss.Tables("kala").Rows(m).Item(0).ToString) & Trim(dss.Tables("kala").Rows(m).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) Then
                    found = 1

                    satr = m
                    tedad = tedad + 1
                End If
            Next


            ' With no match, j and k send KeyUp back to this cell, and the row is reset to code 0
            ' with empty name and unit and zero code parts.
            If found = 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(2).Value = ""
                DataGridView1.CurrentRow.Cells(3).Value = ""
                DataGridView1.CurrentRow.Cells(1).Value = 0
                DataGridView1.CurrentRow.Cells(7).Value = 0
                DataGridView1.CurrentRow.Cells(8).Value = 0
                test_code_kala = False
            ElseIf tedad = 1 Then
                DataGridView1.CurrentRow.Cells(2).Value = Trim(dss.Tables("kala").Rows(satr).Item(2).ToString)
                DataGridView1.CurrentRow.Cells(3).Value = Trim(dss.Tables("kala").Rows(satr).Item(3).ToString)
                DataGridView1.CurrentRow.Cells(7).Value = Trim(dss.Tables("kala").Rows(satr).Item(0).ToString)
                DataGridView1.CurrentRow.Cells(8).Value = Trim(dss.Tables("kala").Rows(satr).Item(1).ToString)
                Dim K_A As Double
                test_code_kala = True

                ' Form_kardaks_kalaa1 is reset with new1 and given the source warehouse, the two
                ' code parts and the date before kardaks runs; its m_v_m then becomes the unit
                ' price in cell 5.
                My.Forms.Form_kardaks_kalaa1.new1()
                My.Forms.Form_kardaks_kalaa1.TextBox6.Text = Val(Trim(TextBox6.Text))

                My.Forms.Form_kardaks_kalaa1.c_g_k = CInt(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString))
                My.Forms.Form_kardaks_kalaa1.c_m_k = CInt(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                My.Forms.Form_kardaks_kalaa1.TextBox13.Text = Trim(TextBox2.Text)
                My.Forms.Form_kardaks_kalaa1.kardaks()

                K_A = My.Forms.Form_kardaks_kalaa1.m_v_m
                DataGridView1.CurrentRow.Cells(5).Value = My.Forms.Form_kardaks_kalaa1.m_v_m
            Else

                ' With several matches, Form_select_kalaa gets a code_k filter in s and the row is
                ' cleared before the dialog opens.
                My.Forms.Form_select_kalaa.s = " and code_k=" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & " "
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                test_code_kala = False
                DataGridView1.CurrentRow.Cells(2).Value = ""
                DataGridView1.CurrentRow.Cells(3).Value = ""
                DataGridView1.CurrentRow.Cells(1).Value = 0
                DataGridView1.CurrentRow.Cells(7).Value = 0
                DataGridView1.CurrentRow.Cells(8).Value = 0
                My.Forms.Form_select_kalaa.ShowDialog()


            End If



            dss = Nothing
        Catch ex As Exception
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentRow.Cells(2).Value = ""
            DataGridView1.CurrentRow.Cells(3).Value = ""
            DataGridView1.CurrentRow.Cells(1).Value = 0
            DataGridView1.CurrentRow.Cells(7).Value = 0
            DataGridView1.CurrentRow.Cells(8).Value = 0
            test_code_kala = False
        End Try

    End Function
End Class
