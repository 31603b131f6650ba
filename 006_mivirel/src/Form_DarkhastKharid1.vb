' Keeps a request's header and its numbered lines in step between the database and an editable
' grid. insert2 appends a blank line when the user leaves the last cell of a complete last row,
' can copy that row's account columns into the new line, and then calls db_show. db_show1
' renumbers the stored lines, loads the header fields and header account codes, looks up the
' matching account code and name, and then calls db_show. db_show rebinds the grid to a fresh
' query ordered by r, recomputes the two totals and clears ta1 to ta4. insert2 reads the header
' code fields that db_show1 fills, so db_show1 must run first for a new line to get the header's
' codes.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Fensaro
Imports Fensaro.General

Partial Public Class Form_DarkhastKharid1
    Inherits System.Windows.Forms.Form

    Friend WithEvents t2 As System.Windows.Forms.TextBox
    Friend WithEvents t1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents t9 As System.Windows.Forms.TextBox
    Friend WithEvents t10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents t7 As System.Windows.Forms.TextBox
    Friend WithEvents t5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents tt2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents tt1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents ta4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents ta2 As fensaro.TextboxX_fensaroAll
    Friend WithEvents ta3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents ta1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents ttt2 As System.Windows.Forms.TextBox
    Friend WithEvents ttt1 As System.Windows.Forms.TextBox
    Friend WithEvents m3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents th As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These hold the header's seven account code parts, which db_show1 reads from g1, k1, m1, t11,
    ''' t21, v11 and v21. insert2 writes them into a new line's second account set (g2 to v22). They
    ''' keep the values from the last load, and are zero before any load.
    ''' </summary>
    Dim code_g, code_k, code_m, code_t1, code_t2, code_v1, code_v2 As Integer
    ''' <summary>
    ''' When True, insert2 overwrites the new row's account and amount columns with those of the
    ''' grid's current row.
    ''' </summary>
    Dim CopyHD As Boolean
    Dim Code1D, Code2D, Code1M, Code2M As Integer
    ''' <summary>
    ''' Adds one line only when all the guard conditions hold. TextBox10 must be numerically zero.
    ''' The current cell must be in column 11 of the last grid row. Cell 1 must be non-blank, and
    ''' cells 4, 5, 12 and 13 must each be nonzero. For example, a blank or "0" in cell 4 gives Val
    ''' = 0, so nothing is inserted.
    ''' </summary>
    Private Sub insert2()

        ' VB's And does not short-circuit, so every operand is evaluated. CurrentCell and the
        ' Values of cells 1, 4, 5, 12 and 13 must therefore be non-null, or ToString throws out of
        ' insert2.
        If Val(TextBox10.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 11 And Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) <> 0 Then

            Dim rst0 As New SqlCommand
            rst0.Connection = Form_voroda.con
            ' The new row gets r from max_r and zero for tadad and mab_v. It also gets the
            ' header's codes as its second account set and tt1.Text as code_h2.
            rst0.CommandText = "insert into Darkhastkharid2(salmali,code_g,r,tadad,mab_v,g2, k2, m2, t12, t22, v12, v22,code_h2)values(@salmali,@code_g,@r,@tadad,@mab_v,@g2, @k2, @m2, @t12, @t22, @v12, @v22,@code_h2)"
            rst0.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            rst0.Parameters.AddWithValue("@code_g", Val(t1.Text))
            ' The number is kept in m2 so that the copy update below can find this exact row again
            ' by r.
            Dim m2 As Integer = max_r()
            rst0.Parameters.AddWithValue("@r", m2)
            rst0.Parameters.AddWithValue("@tadad", 0)
            rst0.Parameters.AddWithValue("@mab_v", 0)
            rst0.Parameters.AddWithValue("@g2", code_g)
            rst0.Parameters.AddWithValue("@k2", code_k)
            rst0.Parameters.AddWithValue("@m2", code_m)
            rst0.Parameters.AddWithValue("@t12", code_t1)
            rst0.Parameters.AddWithValue("@t22", code_t2)
            rst0.Parameters.AddWithValue("@v12", code_v1)
            rst0.Parameters.AddWithValue("@v22", code_v2)
            rst0.Parameters.AddWithValue("@code_h2", tt1.Text)

            ' The insert runs outside the Try. If it fails, the exception leaves insert2 before
            ' any copy or grid refresh happens.
            rst0.ExecuteNonQuery()
            ' Errors in the copy are reported to the user. The new line then keeps the header
            ' account codes and zero quantity and amount.
            Try
                ' The copy overwrites the whole row, including the g2 to v22 codes and code_h2
                ' that were just inserted. The source is the current row, which the guard has
                ' already placed on the last grid row.
                If CopyHD = True Then
                    Dim rst11 As New SqlCommand
                    rst11.Connection = Form_voroda.con
                    With rst11
                        ' The row is found by code_g, salmali and the r used at insert. This
                        ' salmali comes from modPublic.codesalmali, so the row is reached only
                        ' when that value matches the salmali written by the insert.
                        .CommandText = " update Darkhastkharid2 set m11=@m11, m21=@m21, m31=@m31, m12=@m12, m22=@m22, m32=@m32, m13=@m13, m23=@m23, m33=@m33, m14=@m14, m24=@m24, m34=@m34 , g1=@g1, k1=@k1, m1=@m1, t11=@t11 ,  t21=@t21 ,  v11=@v11 ,  v21=@v21 ,  g2=@g2 ,  k2=@k2 ,  m2=@m2 ,  t12=@t12 ,  t22=@t22 ,  v12=@v12 ,  v22=@v22 ,  g3=@g3 ,  k3=@k3 ,  m3=@m3 ,  t13=@t13 ,  t23=@t23 ,  v13=@v13 ,  v23=@v23 ,  g4=@g4 ,  k4=@k4 ,  m4=@m4,  t14=@t14 ,     t24=@t24 ,  v14=@v14 ,  v24=@v24 ,  code_h1=@code_h1 ,  code_h2=@code_h2 ,  code_h3=@code_h3 ,  code_h4=@code_h4   where code_g=@w_code_g and  salmali=@w_salmali and r=@w_r "
                        .CommandType = CommandType.Text
                        .Parameters.AddWithValue("@w_code_g", t1.Text)
                        .Parameters.AddWithValue("@w_salmali", modPublic.codesalmali)
                        .Parameters.AddWithValue("@w_r", m2)
                        ' Cells 43 to 54 go through Val, so a blank cell is stored as 0. Text such
                        ' as "12abc" is stored as 12.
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

                        ' Cells 15 to 42 fill the four account sets, seven parts each, as trimmed
                        ' text. A null cell Value throws on ToString, and the Catch below shows
                        ' the message.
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

                        ' Cells 7 to 10 are the four code_h columns. This follows the column
                        ' mapping in db_show.
                        .Parameters.AddWithValue("@code_h1", DataGridView1.CurrentRow.Cells(7).Value.ToString.Trim)
                        .Parameters.AddWithValue("@code_h2", DataGridView1.CurrentRow.Cells(8).Value.ToString.Trim)
                        .Parameters.AddWithValue("@code_h3", DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim)
                        .Parameters.AddWithValue("@code_h4", DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim)

                        .ExecuteNonQuery()
                    End With
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try

            ' The grid is reloaded so the new row appears. Focus then moves to the first column of
            ' the grid's last row.
            db_show()
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
        End If
    End Sub

    ''' <summary>
    ''' Loads one request. It renumbers its lines, fills the header controls and the stored header
    ''' codes, resolves the header account, and refreshes the grid and totals.
    ''' </summary>
    Sub db_show1()
        Try
            Dim dt As New DataTable
            ' Reads the distinct line numbers of this request in ascending order, ready for
            ' renumbering.
            dt = objDbfunctions.FunQry("SELECT DISTINCT r FROM  Darkhastkharid2 (nolock) where  code_g=" & Val(t1.Text) & " and salmali='" & modPublic.codesalmali & "'  order by r", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' Each distinct r becomes its position plus one, so 2, 5 and 9 become 1, 2 and 3.
                ' When the stored values are whole numbers of 1 or more, the k-th smallest is at
                ' least k. Each update then moves rows onto a number already vacated, and rows
                ' that shared an r still share the new one.
                For i As Integer = 0 To dt.Rows.Count - 1
                    Dim rst2 As New SqlCommand
                    rst2.Connection = Form_voroda.con
                    With rst2
                        .CommandText = " update  Darkhastkharid2 set r=@r  where  code_g=" & Val(t1.Text) & "  and salmali=@salmali  and r=" & Val(dt.Rows(i)(0).ToString)
                        .CommandType = CommandType.Text

                        .Parameters.AddWithValue("@r", i + 1)
                        .Parameters.AddWithValue("@salmali", modPublic.codesalmali)
                        .ExecuteNonQuery()

                    End With
                Next
            End If
            ' The header query is read by column position for fields 0 to 8 and by name for the
            ' rest. Reordering its SELECT list would shift the fields that t2 through TextBox2
            ' receive.
            dt = objDbfunctions.FunQry("SELECT date,sabt,sharh as sharh,Code1D,Code2D,Code1M,Code2M,ShAndikator,DateAndikator, g1, k1, m1, t11, t21, v11, v21,foroshandeh,foroshandehadress,DateHavale  FROM  Darkhastkharid1  where  code_g=" & Val(t1.Text) & " and salmali='" & modPublic.codesalmali & "'  ", ClsFunction.DataType.DataTable)
            ' Header fields, account codes and the grid are loaded whenever the request's
            ' header row is found, whether or not it has lines yet.
            If dt.Rows.Count > 0 Then
                t2.Text = Trim(dt.Rows(0)(0).ToString)
                th.Text = Trim(dt.Rows(0)("DateHavale").ToString)
                ' th falls back to the date column when IsDate rejects what ShamsiToMiladi returns
                ' for DateHavale. This happens, for example, when DateHavale is empty or holds an
                ' invalid value.
                If Not IsDate(ShamsiToMiladi(th.Text)) Then
                    th.Text = Trim(dt.Rows(0)(0).ToString)
                End If
                TextBox10.Text = Trim(dt.Rows(0)(1).ToString)
                t7.Text = Trim(dt.Rows(0)(2).ToString)
                ' The two code parts are joined as text before Val is applied. For example, "12"
                ' and "345" give 12345, and two blanks give 0.
                t3.Text = Val(dt.Rows(0)(3).ToString.Trim & dt.Rows(0)(4).ToString.Trim)
                t5.Text = Val(dt.Rows(0)(5).ToString.Trim & dt.Rows(0)(6).ToString.Trim)
                TextBox1.Text = Trim(dt.Rows(0)(7).ToString)
                TextBox2.Text = Trim(dt.Rows(0)(8).ToString)
                ' These fields outlive this call. insert2 uses them as the second account set of
                ' each new line.
                code_g = Val(dt.Rows(0)("g1").ToString.Trim)
                code_k = Val(dt.Rows(0)("k1").ToString.Trim)
                code_m = Val(dt.Rows(0)("m1").ToString.Trim)
                code_t1 = Val(dt.Rows(0)("t11").ToString.Trim)
                code_t2 = Val(dt.Rows(0)("t21").ToString.Trim)
                code_v1 = Val(dt.Rows(0)("v11").ToString.Trim)
                code_v2 = Val(dt.Rows(0)("v21").ToString.Trim)
                ' tt1 and tt2 are cleared first, so a failed lookup leaves them blank rather than
                ' showing the previous request's account.
                tt1.Clear()
                tt2.Clear()
                ttt1.Text = Trim(dt.Rows(0)("foroshandeh").ToString)
                ttt2.Text = Trim(dt.Rows(0)("foroshandehadress").ToString)

                ' Finds the account whose seven parts equal the header codes. The lookup uses the
                ' Code_hasabAll table function in the database named by set_data.databaseName, and
                ' takes the first match.
                dt = objDbfunctions.FunQry("SELECT code_hv,name_hv  FROM  " & Fensaro.set_data.databaseName & ".dbo.Code_hasabAll('" & modPublic.codesalmali & "')  where  code_g=" & code_g & " and code_k=" & code_k & " and code_m=" & code_m & " and code_t=" & code_t1 & " and code_t2=" & code_t2 & " and code_groh=" & code_v1 & " and code_zirgroh=" & code_v2 & " and salmali='" & modPublic.codesalmali & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    tt1.Text = Trim(dt.Rows(0)(0).ToString)
                    tt2.Text = Trim(dt.Rows(0)(1).ToString)
                End If
                ' The grid is reloaded only when the header row exists. Otherwise it keeps
                ' whatever it showed before.
                db_show()
            End If
        Catch ex As Exception
            ' Any failure in renumbering or loading is shown as a message box, and the remaining
            ' steps of this block are skipped. The totals below still run.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
        Try
            ' This is the sum of tadad, rounded to two decimals. Any exception, from the query or
            ' the conversion, blanks t9 instead.
            t9.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  Darkhastkharid where  code_g='" & Val(t1.Text) & "' and salmali='" & modPublic.codesalmali & "' ", ClsFunction.DataType.Desimal), 2)
        Catch ex As Exception
            t9.Text = ""
        End Try
        Try
            ' The sum of mab_k is rounded to a whole number with Math.Round's default to-even
            ' rule, so 2.5 shows as 2 and 3.5 as 4. Any exception blanks t10.
            t10.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(mab_k) FROM  Darkhastkharid where  code_g='" & Val(t1.Text) & "' and salmali='" & modPublic.codesalmali & "' ", ClsFunction.DataType.Desimal))
        Catch ex As Exception
            t10.Text = ""
        End Try

    End Sub
    ''' <summary>
    ''' Rebinds the grid to the current lines of the request given by t1 and the financial-year
    ''' code, ordered by r. It then recomputes the totals and clears the ta fields.
    ''' </summary>
    Sub db_show()
        Try
            ' This commits any pending cell edit before the data source is replaced. If the commit
            ' throws, db_show returns at once and leaves the grid, totals and ta fields untouched.
            DataGridView1.EndEdit()
        Catch ex As Exception
            Return
        End Try

        ' The old binding is dropped before the new table is assigned, so the grid rebinds to a
        ' fresh DataTable.
        DataGridView1.DataSource = Nothing
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT r,code_k,name2,Moshakhasat,tadad,mab_v,mab_k,Tozihat,code_g_k,code_m_k,vahad, g1, k1, m1, t11, t21, v11, v21, g2, k2, m2, t12, t22, v12, v22, g3, k3, m3, t13, t23, v13, v23, g4, k4, m4, t14, t24, v14, v24,code_h1,code_h2,code_h3,code_h4, m11, m21, m31, m12, m22, m32, m13, m23, m33, m14, m24, m34   FROM  Darkhastkharid (nolock) where  code_g=" & Val(t1.Text) & " and salmali='" & modPublic.codesalmali & "'    order by r ", ClsFunction.DataType.DataTable)

        ' With auto generation off, the designer's columns are kept and bound by index. insert2
        ' reads cells by these same indexes, for example 43 to 54 as m11 to m34 and 7 to 10 as
        ' code_h1 to code_h4. Any change to column order must be made in both places.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "code_k"
        DataGridView1.Columns(2).DataPropertyName = "name2"
        DataGridView1.Columns(3).DataPropertyName = "Moshakhasat"
        ' Standard "N" formats with the decimal counts from TadadAshar and TadadMablagVahed are
        ' used. With a count of 2, for example, 1234.5 shows as 1,234.50.
        DataGridView1.Columns(4).DefaultCellStyle.Format = "N" & TadadAshar
        DataGridView1.Columns(5).DefaultCellStyle.Format = "N" & TadadMablagVahed

        DataGridView1.Columns(4).DataPropertyName = "tadad"
        DataGridView1.Columns(5).DataPropertyName = "mab_v"
        DataGridView1.Columns(6).DataPropertyName = "mab_k"
        DataGridView1.Columns(7).DataPropertyName = "code_h1"
        DataGridView1.Columns(8).DataPropertyName = "code_h2"
        DataGridView1.Columns(9).DataPropertyName = "code_h3"
        DataGridView1.Columns(10).DataPropertyName = "code_h4"
        DataGridView1.Columns(11).DataPropertyName = "Tozihat"
        DataGridView1.Columns(12).DataPropertyName = "code_g_k"
        DataGridView1.Columns(13).DataPropertyName = "code_m_k"
        DataGridView1.Columns(14).DataPropertyName = "vahad"
        DataGridView1.Columns(15).DataPropertyName = "g1"
        DataGridView1.Columns(16).DataPropertyName = "k1"
        DataGridView1.Columns(17).DataPropertyName = "m1"
        DataGridView1.Columns(18).DataPropertyName = "t11"
        DataGridView1.Columns(19).DataPropertyName = "t21"
        DataGridView1.Columns(20).DataPropertyName = "v11"
        DataGridView1.Columns(21).DataPropertyName = "v21"
        DataGridView1.Columns(22).DataPropertyName = "g2"
        DataGridView1.Columns(23).DataPropertyName = "k2"
        DataGridView1.Columns(24).DataPropertyName = "m2"
        DataGridView1.Columns(25).DataPropertyName = "t12"
        DataGridView1.Columns(26).DataPropertyName = "t22"
        DataGridView1.Columns(27).DataPropertyName = "v12"
        DataGridView1.Columns(28).DataPropertyName = "v22"
        DataGridView1.Columns(29).DataPropertyName = "g3"
        DataGridView1.Columns(30).DataPropertyName = "k3"
        DataGridView1.Columns(31).DataPropertyName = "m3"
        DataGridView1.Columns(32).DataPropertyName = "t13"
        DataGridView1.Columns(33).DataPropertyName = "t23"
        DataGridView1.Columns(34).DataPropertyName = "v13"
        DataGridView1.Columns(35).DataPropertyName = "v23"
        DataGridView1.Columns(36).DataPropertyName = "g4"
        DataGridView1.Columns(37).DataPropertyName = "k4"
        DataGridView1.Columns(38).DataPropertyName = "m4"
        DataGridView1.Columns(39).DataPropertyName = "t14"
        DataGridView1.Columns(40).DataPropertyName = "t24"
        DataGridView1.Columns(41).DataPropertyName = "v14"
        DataGridView1.Columns(42).DataPropertyName = "v24"
        DataGridView1.Columns(43).DataPropertyName = "m11"
        DataGridView1.Columns(44).DataPropertyName = "m21"
        DataGridView1.Columns(45).DataPropertyName = "m31"
        DataGridView1.Columns(46).DataPropertyName = "m12"
        DataGridView1.Columns(47).DataPropertyName = "m22"
        DataGridView1.Columns(48).DataPropertyName = "m32"
        DataGridView1.Columns(49).DataPropertyName = "m13"
        DataGridView1.Columns(50).DataPropertyName = "m23"
        DataGridView1.Columns(51).DataPropertyName = "m33"
        DataGridView1.Columns(52).DataPropertyName = "m14"
        DataGridView1.Columns(53).DataPropertyName = "m24"
        DataGridView1.Columns(54).DataPropertyName = "m34"

        ' Binding selects the first cell by default, and this clears that selection.
        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If

        Try
            ' These are the same two totals as in db_show1. Recomputing them here keeps them
            ' current after each insert2 refresh.
            t9.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(tadad) FROM  Darkhastkharid where code_g='" & Val(t1.Text) & "' and salmali='" & modPublic.codesalmali & "'", ClsFunction.DataType.Desimal), 2)
        Catch ex As Exception
            t9.Text = ""
        End Try
        Try
            t10.Text = Math.Round(objDbfunctions.FunQry("SELECT sum(mab_k) FROM  Darkhastkharid where code_g='" & Val(t1.Text) & "' and salmali='" & modPublic.codesalmali & "'", ClsFunction.DataType.Desimal))
        Catch ex As Exception
            t10.Text = ""
        End Try

        ' ta1 to ta4 are cleared on every reload, so their values never carry over to the reloaded
        ' lines.
        ta1.Text = ""
        ta2.Text = ""
        ta3.Text = ""
        ta4.Text = ""
    End Sub

End Class
