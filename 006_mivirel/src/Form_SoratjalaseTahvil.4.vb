' Adds a row to SoratjalaseTahvil2 from the grid's last row and refreshes the form for the group
' picked by TextBox7 (code_a) and TextBox1 (code_g) with noe 'b'. insert2 writes the row, then
' reloads the grid through db_show. db_show1 renumbers the group's r values, fills the header
' boxes from SoratjalaseTahvil, and loads two sets of account codes from SoratjalaseTahvil1 into
' the public integer fields. It then turns each set into a label in t5 and t6 using hasab_kol and
' zirgroh_vabaste. Every command runs on the shared Form_voroda.con, which must already be open.
Imports fensaro.modPublic
Imports fensaro.ClsFunction
Imports System.Data.SqlClient
Partial Public Class Form_SoratjalaseTahvil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' insert2 reads column 13 of its first row as a flag, so it must hold at least one row before
    ''' insert2 runs, or Rows(0) throws.
    ''' </summary>
    Dim dtp As DataTable
    ''' <summary>
    ''' Hold the latest hasab_kol and zirgroh_vabaste lookups. The first and second code sets both
    ''' reuse them, so after db_show1 they hold the second set's results.
    ''' </summary>
    Public dtab1, dtab3 As DataTable

    ''' <summary>
    ''' First code set, loaded by db_show1 from SoratjalaseTahvil1 and shown in t5. Each is set to 0
    ''' when the group has no SoratjalaseTahvil1 row.
    ''' </summary>
    Public g1, k1, m1, t11, t21, v11, v21, m11, m21, m31 As Integer
    ''' <summary>
    ''' Second code set, filled and cleared the same way as the first, and shown in t6.
    ''' </summary>
    Public g2, k2, m2, t12, t22, v12, v22, m12, m22, m32 As Integer


    ''' <summary>
    ''' Inserts a row only when the user is on the last grid row at column 19, so leaving that cell
    ''' in a completed new row is what saves it.
    ''' </summary>
    Private Sub insert2()
        ' Both branches require TextBox10 to be zero, the current cell at the last row and column
        ' 19, cells 3, 5 and 9 non-blank, and cells 10 and 11 nonzero by Val. The second branch
        ' also requires cells 12 and 13 nonzero. Val gives 0 for non-numeric text, so such cells
        ' fail the nonzero checks.
        If (Val(TextBox10.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 19 And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And _
                Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) <> "" And _
                Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) <> 0) Or _
        (Val(TextBox10.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 19 And _
         Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "" And _
         Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) <> 0 And _
         Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) <> 0 And _
         Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) <> 0) Then


            ' ExecuteNonQuery needs Form_voroda.con open. A closed connection throws, and nothing
            ' in this method catches it.
            Dim CMD As SqlCommand = New SqlCommand
            CMD.Connection = Form_voroda.con
            ' When the flag in column 13 is False, only the base columns are written. Otherwise
            ' the eighteen account-code columns from grid cells 14 to 31 are also stored.
            If dtp.Rows(0).Item(13) = False Then

                CMD.CommandText = "insert into SoratjalaseTahvil2(salmali,code_g,code_a,r,tadad,mab_v,sh_darkhast,noe,sh_amval)values" + _
                "(@salmali,@code_g,@code_a,@r,@tadad,@mab_v,@sh_darkhast,@noe,@sh_amval)"

                CMD.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                CMD.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
                CMD.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                ' max_r supplies the row number. db_show1 later renumbers r from 1 upward, closing
                ' any gaps.
                CMD.Parameters.AddWithValue("@r", max_r)
                ' tadad, mab_v and sh_amval always start at 0, and noe is always "b". Those are
                ' the same columns db_show1 filters on and sums.
                CMD.Parameters.AddWithValue("@tadad", 0)
                CMD.Parameters.AddWithValue("@mab_v", 0)
                ' Val keeps the leading number of cell 5, so "12a" is stored as 12 and text with
                ' no leading digits as 0.
                CMD.Parameters.AddWithValue("@sh_darkhast", Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))

                CMD.Parameters.AddWithValue("@noe", "b")
                CMD.Parameters.AddWithValue("@sh_amval", 0)

            Else

                CMD.CommandText = "insert into SoratjalaseTahvil2(salmali,code_g,code_a,r,tadad,mab_v,sh_darkhast,noe,sh_amval,g1, k1, m1, t11, t21, v11, v21, g2, k2, m2, t12, t22, v12, v22, code_h1,  code_v1, code_h2, code_v2)values" + _
                "(@salmali,@code_g,@code_a,@r,@tadad,@mab_v,@sh_darkhast,@noe,@sh_amval,@g1, @k1, @m1, @t11, @t21, @v11, @v21, @g2, @k2, @m2, @t12, @t22, @v12, @v22, @code_h1,  @code_v1, @code_h2, @code_v2)"

                CMD.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                CMD.Parameters.AddWithValue("@code_g", Val(TextBox1.Text))
                CMD.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                CMD.Parameters.AddWithValue("@r", max_r)
                CMD.Parameters.AddWithValue("@tadad", 0)
                CMD.Parameters.AddWithValue("@mab_v", 0)
                CMD.Parameters.AddWithValue("@sh_darkhast", Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))

                CMD.Parameters.AddWithValue("@noe", "b")
                CMD.Parameters.AddWithValue("@sh_amval", 0)

                ' These cells are passed as their text, not as numbers. A cell holding DBNull
                ' gives an empty string, which the server must be able to convert for the column.
                CMD.Parameters.AddWithValue("@g1", DataGridView1.CurrentRow.Cells(18).Value.ToString)
                CMD.Parameters.AddWithValue("@k1", DataGridView1.CurrentRow.Cells(19).Value.ToString)
                CMD.Parameters.AddWithValue("@m1", DataGridView1.CurrentRow.Cells(20).Value.ToString)
                CMD.Parameters.AddWithValue("@t11", DataGridView1.CurrentRow.Cells(21).Value.ToString)
                CMD.Parameters.AddWithValue("@t21", DataGridView1.CurrentRow.Cells(22).Value.ToString)
                CMD.Parameters.AddWithValue("@v11", DataGridView1.CurrentRow.Cells(23).Value.ToString)
                CMD.Parameters.AddWithValue("@v21", DataGridView1.CurrentRow.Cells(24).Value.ToString)

                CMD.Parameters.AddWithValue("@g2", DataGridView1.CurrentRow.Cells(25).Value.ToString)
                CMD.Parameters.AddWithValue("@k2", DataGridView1.CurrentRow.Cells(26).Value.ToString)
                CMD.Parameters.AddWithValue("@m2", DataGridView1.CurrentRow.Cells(27).Value.ToString)
                CMD.Parameters.AddWithValue("@t12", DataGridView1.CurrentRow.Cells(28).Value.ToString)
                CMD.Parameters.AddWithValue("@t22", DataGridView1.CurrentRow.Cells(29).Value.ToString)
                CMD.Parameters.AddWithValue("@v12", DataGridView1.CurrentRow.Cells(30).Value.ToString)
                CMD.Parameters.AddWithValue("@v22", DataGridView1.CurrentRow.Cells(31).Value.ToString)


                ' Cells 14 to 17 come before the code sets in the grid but after them in the
                ' column list. The parameter names, not their order, tie each value to its column.
                CMD.Parameters.AddWithValue("@code_h1", DataGridView1.CurrentRow.Cells(14).Value.ToString)
                CMD.Parameters.AddWithValue("@code_v1", DataGridView1.CurrentRow.Cells(15).Value.ToString)
                CMD.Parameters.AddWithValue("@code_h2", DataGridView1.CurrentRow.Cells(16).Value.ToString)
                CMD.Parameters.AddWithValue("@code_v2", DataGridView1.CurrentRow.Cells(17).Value.ToString)

            End If

            ' After the insert, db_show rebuilds the grid, and the current cell moves to column 0
            ' of the last row. This also moves it off column 19, so the insert condition is no
            ' longer met.
            CMD.ExecuteNonQuery()
            db_show()
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)

        End If
    End Sub

    ''' <summary>
    ''' Renumbers r, fills the header boxes, and loads and labels the two code sets. Only the first
    ''' Try catches its errors. An error in the SoratjalaseTahvil1 or lookup queries reaches the
    ''' caller.
    ''' </summary>
    Sub db_show1()

        Dim DTab As New DataTable



        ' Errors here are shown in a message box. Renumbering may stop partway, and the header
        ' boxes keep their earlier values.
        Try
            ' shartsalmalideh is joined directly before "code_a", so it must be empty or end with
            ' a connector such as "and". The (nolock) hint reads without taking shared locks.
            DTab = objDbfunctions.FunQry("SELECT DISTINCT r FROM  SoratjalaseTahvil2 (nolock) where  " + shartsalmalideh + "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & "  and  noe='b' order by r", DataType.DataTable)
            If DTab.Rows.Count > 0 Then

                For i As Integer = 0 To DTab.Rows.Count - 1

                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = Form_voroda.con
                    With cmd
                        ' Rows are renumbered in ascending r order, so a new number is never above
                        ' the old one and never lands on a row not yet renumbered. For example, r
                        ' values 2, 5, 9 become 1, 2, 3. Rows sharing an r are updated together,
                        ' so 2, 5, 5, 9 become 1, 2, 2, 3.
                        .CommandText = " update  SoratjalaseTahvil2 set r=@r  where  " + shartsalmalideh + "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & "   and  noe='b' and r=" & Val(DTab.Rows(i).Item(0).ToString)
                        .CommandType = CommandType.Text
                        ' i + 1 is the new number, so the i-th smallest distinct r becomes i + 1.
                        .Parameters.AddWithValue("@r", i + 1)
                        .ExecuteNonQuery()
                    End With
                Next

                ' An aggregate query with no GROUP BY returns exactly one row, even when nothing
                ' matches. In that case every column is NULL, and ToString turns NULL into "".
                DTab = objDbfunctions.FunQry("SELECT min(date),sum(mab_v),sum(tadad),min(sabt), min(sharh) as sharh,min(code_s ) as code_s FROM  SoratjalaseTahvil (nolock) where  " + shartsalmalideh + "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & "  and  noe='b' ", DataType.DataTable)

                If DTab.Rows.Count > 0 Then
                    ' Columns are read by position: 0 is min(date), 2 is sum(tadad), 3 is
                    ' min(sabt) and 1 is sum(mab_v).
                    TextBox2.Text = Trim(DTab.Rows(0).Item(0).ToString)
                    TextBox5.Text = Trim(DTab.Rows(0).Item(2).ToString)
                    TextBox10.Text = Trim(DTab.Rows(0).Item(3).ToString)
                    TextBox4.Text = Trim(DTab.Rows(0).Item(1).ToString)
                    TextBox15.Text = Trim(DTab.Rows(0).Item("sharh").ToString)

                    TextBox9.Text = Trim(DTab.Rows(0).Item("code_s").ToString)

                    ' Runs only when the group had at least one row to renumber. An empty group
                    ' leaves the grid as it was.
                    db_show()
                End If
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
        Try
            ' Replaces the sum(tadad) set above with the same sum rounded to two places. If the
            ' query or the rounding throws, for example on a NULL sum, the box is left empty.
            TextBox5.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  SoratjalaseTahvil where  " + shartsalmalideh + "  code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "'  and  noe='b'", DataType.Desimal), 2)
        Catch ex As Exception
            TextBox5.Text = ""
        End Try
        Try
            ' Replaces the sum(mab_v) shown above with sum(mab_k) rounded to a whole number, or
            ' with empty text on any error.
            TextBox4.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(mab_k) FROM  SoratjalaseTahvil where  " + shartsalmalideh + "  code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "'  and  noe='b'", DataType.Desimal))
        Catch ex As Exception
            TextBox4.Text = ""
        End Try
        ' VB names are case-insensitive, so dtab is the local DTab and this replaces its contents.
        ' This call is outside any Try.
        dtab = objDbfunctions.FunQry("SELECT DAf, MAf, DKa, MKa, DAz, MAz,g1, k1, m1, t11, t21, v11, v21, m11, m21, m31,g2, k2, m2, t12, t22, v12, v22, m12, m22, m32  FROM  SoratjalaseTahvil1  where   " + shartsalmalideh + "  code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & "  and  noe='b'   ", DataType.DataTable)
        If DTab.Rows.Count > 0 Then
            ' Val turns each column to a number, so a NULL column shows as 0.
            t1.Text = Val(DTab.Rows(0).Item(0).ToString)
            t2.Text = Val(DTab.Rows(0).Item(1).ToString)
            t3.Text = Val(DTab.Rows(0).Item(2).ToString)
            t4.Text = Val(DTab.Rows(0).Item(3).ToString)
            g1 = Val(DTab.Rows(0).Item("g1").ToString)
            k1 = Val(DTab.Rows(0).Item("k1").ToString)
            m1 = Val(DTab.Rows(0).Item("m1").ToString)
            t11 = Val(DTab.Rows(0).Item("t11").ToString)
            t21 = Val(DTab.Rows(0).Item("t21").ToString)
            v11 = Val(DTab.Rows(0).Item("v11").ToString)
            v21 = Val(DTab.Rows(0).Item("v21").ToString)
            m11 = Val(DTab.Rows(0).Item("m11").ToString)
            m21 = Val(DTab.Rows(0).Item("m21").ToString)
            m31 = Val(DTab.Rows(0).Item("m31").ToString)

            g2 = Val(DTab.Rows(0).Item("g2").ToString)
            k2 = Val(DTab.Rows(0).Item("k2").ToString)
            m2 = Val(DTab.Rows(0).Item("m2").ToString)
            t12 = Val(DTab.Rows(0).Item("t12").ToString)
            t22 = Val(DTab.Rows(0).Item("t22").ToString)
            v12 = Val(DTab.Rows(0).Item("v12").ToString)
            v22 = Val(DTab.Rows(0).Item("v22").ToString)
            m12 = Val(DTab.Rows(0).Item("m12").ToString)
            m22 = Val(DTab.Rows(0).Item("m22").ToString)
            m32 = Val(DTab.Rows(0).Item("m32").ToString)


            ' Finds the account row for the first code set. The code_a, code_sh, code_b, code_da
            ' and code_dy parts must all be '0'. t5 shows code_h, then " _ ", then name_h.
            dtab1 = objDbfunctions.FunQry(" select name_h,code_h from  hasab_kol where  salmali  =" & Val(codesalmali) & " and code_g='" & g1 & "'and code_k='" & k1 & "'and code_m='" & m1 & "'and code_t='" & t11 & "' and code_t2='" & t21 & "' and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", DataType.DataTable)
            If dtab1.Rows.Count > 0 Then
                t5.Text = Trim(dtab1.Rows(0).Item(1).ToString) + " _ " + Trim(dtab1.Rows(0).Item(0).ToString)
                ' Because of code_groh > 0, v11 = 0 never finds a match, and t5 keeps the plain
                ' account label.
                dtab3 = objDbfunctions.FunQry(" select name_m,code_boje  from zirgroh_vabaste where salmali=" & Val(codesalmali) & " and code_groh>0   and  code_groh='" & v11 & "' and code_m='" & v21 & "'   and code_m1='" & m11 & "'  and code_m2='" & m21 & "'  and code_m3='" & m31 & "'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    ' When v11 is 8, t5 shows code_h plus code_boje, then " _ " and name_m.
                    ' Otherwise it shows code_h with v11 and v21 appended. For example, code_h
                    ' "1101", v11 3 and v21 7 give "11013 _ 7".
                    If v11 = 8 Then
                        t5.Text = Trim(dtab1.Rows(0).Item(1).ToString) + Trim(dtab3.Rows(0).Item(1).ToString) + " _ " + Trim(dtab3.Rows(0).Item(0).ToString)
                    Else
                        t5.Text = Trim(dtab1.Rows(0).Item(1).ToString) & v11 & " _ " & v21
                    End If
                End If
            Else
                ' Without a matching account, t5 is cleared even if a sub-group would have
                ' matched.
                t5.Text = ""
            End If


            ' Same lookup and labelling as for t5, using the second code set.
            dtab1 = objDbfunctions.FunQry(" select name_h,code_h from  hasab_kol where  salmali  =" & Val(codesalmali) & " and code_g='" & g2 & "'and code_k='" & k2 & "'and code_m='" & m2 & "'and code_t='" & t12 & "' and code_t2='" & t22 & "' and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", DataType.DataTable)
            If dtab1.Rows.Count > 0 Then
                t6.Text = Trim(dtab1.Rows(0).Item(1).ToString) + " _ " + Trim(dtab1.Rows(0).Item(0).ToString)
                dtab3 = objDbfunctions.FunQry(" select name_m,code_boje  from zirgroh_vabaste where salmali=" & Val(codesalmali) & "   and code_groh>0  and  code_groh='" & v12 & "' and code_m='" & v22 & "'   and code_m1='" & m12 & "'  and code_m2='" & m22 & "'  and code_m3='" & m32 & "'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", DataType.DataTable)
                If dtab3.Rows.Count > 0 Then
                    If v12 = 8 Then
                        t6.Text = Trim(dtab1.Rows(0).Item(1).ToString) + Trim(dtab3.Rows(0).Item(1).ToString) + " _ " + Trim(dtab3.Rows(0).Item(0).ToString)
                    Else
                        t6.Text = Trim(dtab1.Rows(0).Item(1).ToString) & v12 & " _ " & v22
                    End If
                End If
            Else
                t6.Text = ""
            End If


        Else

            ' No SoratjalaseTahvil1 row for the group: both code sets are zeroed and t1 to t6
            ' cleared, so values from an earlier group do not linger.
            g1 = 0
            k1 = 0
            m1 = 0
            t11 = 0
            t21 = 0
            v11 = 0
            v21 = 0
            m11 = 0
            m21 = 0
            m31 = 0

            g2 = 0
            k2 = 0
            m2 = 0
            t12 = 0
            t22 = 0
            v12 = 0
            v22 = 0
            m12 = 0
            m22 = 0
            m32 = 0

            t1.Text = ""
            t2.Text = ""
            t3.Text = ""
            t4.Text = ""
            t5.Text = ""
            t6.Text = ""
        End If

    End Sub


End Class
