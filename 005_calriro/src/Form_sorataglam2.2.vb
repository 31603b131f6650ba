' Keeps the item rows of one sheet in SoratAglam2 in step with DataGridView1. A row is identified
' by TextBox1 as code_s, plus id_salmali, the form-level code_a, code_sh, code_b, code_da and
' code_dy fields, and the row number r held in grid cell 21. sabt2 writes the current grid row
' back to its record. The menu handlers insert an empty row above the current one or delete the
' current one, and keep the matching sanad2markazhazines rows aligned by r. Both handlers then
' reload through db_show and restore the grid position by index. del_k purges rows with no amount
' or no code_h, and then purges a header left without rows. Option Compare Text makes the string
' comparisons here, such as the <> "" tests, case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the edited columns of the grid's current row back onto its SoratAglam2 record. The
    ''' WHERE clause finds the record by the sheet key and by r from cell 21, so nothing is updated
    ''' if cell 21 no longer matches a stored row. Most cells are read with Value.ToString and no
    ''' guard, so a cell whose Value is Nothing throws out of this method. Only code_hp is protected
    ''' against that.
    ''' </summary>
    Public Sub sabt2()
        Dim comm As New SqlClient.SqlCommand
        comm.Connection = ClsFunction.setcon
        comm.CommandText = " update SoratAglam2 set gv=@gv,zv=@zv,mv1=@mv1,mv2=@mv2,mv3=@mv3,date_s=@date_s,Entekhab=@Entekhab,code_hp=@code_hp,code_gP=@code_gP,code_kP=@code_kP,code_mP=@code_mP,code_tP=@code_tP,code_t2P=@code_t2P," & _
" code_h=@code_h,code_g=@code_g,code_k=@code_k,code_m=@code_m,code_t=@code_t,code_mh=@code_mh,sharh_articl=@sharh_articl,tadad=@tadad,mab_bad=@mab_bad,code_h_m=@code_h_m,code_goroh=@code_goroh,code_zirgoroh=@code_zirgoroh,code_t2=@code_t2,NameKala=@NameKala,VahedKala=@VahedKala,takhfif=@takhfif,mab_khales=@mab_khales,mab_arzesh=@mab_arzesh,mab_pardakht=@mab_pardakht,id_moshtari=@id_moshtari,noe_kala=@noe_kala,noe_moamele=@noe_moamele,code_m1=@code_m1,code_m2=@code_m2,code_m3=@code_m3 " & _
        " where code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  and r=@r"
        comm.CommandType = CommandType.Text
        ' Val reads leading numeric text and gives 0 for empty or non-numeric input; for example
        ' "12a" becomes 12 and "" becomes 0.
        comm.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
        comm.Parameters.AddWithValue("@salmali", id_salmali.ToString)
        comm.Parameters.AddWithValue("@code_a", code_a)
        comm.Parameters.AddWithValue("@code_sh", code_sh)
        comm.Parameters.AddWithValue("@code_b", code_b)
        comm.Parameters.AddWithValue("@code_da", code_da)
        comm.Parameters.AddWithValue("@code_dy", code_dy)
        ' r is used only to locate the record in the WHERE clause. It is never part of the SET
        ' list, so this method cannot renumber a row.
        comm.Parameters.AddWithValue("@r", Val(Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString)))
        comm.Parameters.AddWithValue("@gv", Val(Trim(DataGridView1.CurrentRow.Cells(37).Value.ToString)))
        comm.Parameters.AddWithValue("@zv", Val(Trim(DataGridView1.CurrentRow.Cells(38).Value.ToString)))
        comm.Parameters.AddWithValue("@mv1", Val(Trim(DataGridView1.CurrentRow.Cells(39).Value.ToString)))
        comm.Parameters.AddWithValue("@mv2", Val(Trim(DataGridView1.CurrentRow.Cells(40).Value.ToString)))
        comm.Parameters.AddWithValue("@mv3", Val(Trim(DataGridView1.CurrentRow.Cells(41).Value.ToString)))
        comm.Parameters.AddWithValue("@date_s", DataGridView1.CurrentRow.Cells(24).Value.ToString.Trim)
        comm.Parameters.AddWithValue("@Entekhab", DataGridView1.CurrentRow.Cells(1).Value)
        ' If cell 22 holds Nothing, ToString throws, and code_hp is stored as an empty string
        ' instead.
        Try
            comm.Parameters.AddWithValue("@code_hp", Trim(DataGridView1.CurrentRow.Cells(22).Value.ToString))
        Catch ex As Exception
            comm.Parameters.AddWithValue("@code_hp", "")
        End Try

        comm.Parameters.AddWithValue("@code_gP", Trim(DataGridView1.CurrentRow.Cells(26).Value.ToString))
        comm.Parameters.AddWithValue("@code_kP", Trim(DataGridView1.CurrentRow.Cells(27).Value.ToString))
        comm.Parameters.AddWithValue("@code_mP", Trim(DataGridView1.CurrentRow.Cells(28).Value.ToString))
        comm.Parameters.AddWithValue("@code_tP", Trim(DataGridView1.CurrentRow.Cells(29).Value.ToString))
        comm.Parameters.AddWithValue("@code_t2P", Trim(DataGridView1.CurrentRow.Cells(30).Value.ToString))


        comm.Parameters.AddWithValue("@code_h", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
        comm.Parameters.AddWithValue("@code_g", Val(Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString)))

        comm.Parameters.AddWithValue("@code_k", Val(Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString)))
        comm.Parameters.AddWithValue("@code_m", Val(Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString)))

        comm.Parameters.AddWithValue("@code_t", Val(Trim(DataGridView1.CurrentRow.Cells(17).Value.ToString)))

        comm.Parameters.AddWithValue("@code_mh", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
        comm.Parameters.AddWithValue("@sharh_articl", Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString))
        ' Unlike Val, CDec throws on empty or non-numeric text. A blank quantity or amount cell
        ' therefore aborts the method before ExecuteNonQuery runs.
        comm.Parameters.AddWithValue("@tadad", CDec(DataGridView1.CurrentRow.Cells(7).Value.ToString))
        comm.Parameters.AddWithValue("@mab_bad", CDec(DataGridView1.CurrentRow.Cells(8).Value.ToString))
        ' code_h_m joins cells 2 and 3; for example "101" and "05" give "10105". When cell 2 is
        ' blank, the blank is stored and cell 3 is ignored.
        If Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" Then
            comm.Parameters.AddWithValue("@code_h_m", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) + Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
        Else
            comm.Parameters.AddWithValue("@code_h_m", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))

        End If
        comm.Parameters.AddWithValue("@code_goroh", Val(Trim(DataGridView1.CurrentRow.Cells(19).Value.ToString)))
        comm.Parameters.AddWithValue("@code_zirgoroh", Val(Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString)))
        comm.Parameters.AddWithValue("@code_t2", Val(Trim(DataGridView1.CurrentRow.Cells(18).Value.ToString)))
        comm.Parameters.AddWithValue("@NameKala", Trim(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString)))
        comm.Parameters.AddWithValue("@VahedKala", Trim(Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString)))
        comm.Parameters.AddWithValue("@takhfif", Val(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)))
        comm.Parameters.AddWithValue("@mab_khales", Val(Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString)))
        comm.Parameters.AddWithValue("@mab_arzesh", Val(Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString)))
        comm.Parameters.AddWithValue("@mab_pardakht", Val(Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString)))
        ' These three values come from form controls, not from the grid. Every row saved this way
        ' gets the form's current id_moshtari, noe_kala and noe_moamele.
        comm.Parameters.AddWithValue("@id_moshtari", Val(TextBoxX3.Text.Trim))
        comm.Parameters.AddWithValue("@noe_kala", ComboBox19.Text.Trim)
        comm.Parameters.AddWithValue("@noe_moamele", ComboBox1.Text.Trim)
        comm.Parameters.AddWithValue("@code_m1", Val(Trim(DataGridView1.CurrentRow.Cells(34).Value.ToString)))
        comm.Parameters.AddWithValue("@code_m2", Val(Trim(DataGridView1.CurrentRow.Cells(35).Value.ToString)))
        comm.Parameters.AddWithValue("@code_m3", Val(Trim(DataGridView1.CurrentRow.Cells(36).Value.ToString)))

        ' There is no Try here, so a database error propagates to the caller.
        comm.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Inserts an empty item row at the current row's position. Rows from the current r upward are
    ''' first renumbered to r+1, in SoratAglam2 and in sanad2markazhazines, which leaves the current
    ''' r free for the new record. For example, with r values 1 to 5 and current r=3, rows 3, 4 and
    ''' 5 become 4, 5 and 6, and the insert takes 3.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            ' EndEdit commits a pending cell edit so that the grid values read below are current.
            ' Any failure here is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        If Trim(TextBox1.Text) <> "" Then
            If DataGridView1.Rows.Count > 0 Then
                Try
                    ' Reading CurrentCell.Selected throws when there is no current cell, so the
                    ' Catch shows the same select-a-row message and leaves.
                    If DataGridView1.CurrentCell.Selected = False Then
                        ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub

                    End If
                Catch ex As Exception
                    ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                Dim Comm2 As New SqlClient.SqlCommand
                Comm2.Connection = ClsFunction.setcon
                ' The shift must come before the insert. Inserting first would put two records at
                ' the current r, and this update would then move both of them.
                Comm2.CommandText = " update SoratAglam2 set r= r+1  where code_s=@code_s and salmali=@salmali and r>=@r and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                Comm2.CommandType = CommandType.Text
                ' code_s is passed as raw text here, whereas sabt2 passes it through Val.
                Comm2.Parameters.AddWithValue("@code_s", TextBox1.Text)
                Comm2.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                Comm2.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(21).Value.ToString))
                Comm2.Parameters.AddWithValue("@code_a", code_a)
                Comm2.Parameters.AddWithValue("@code_sh", code_sh)
                Comm2.Parameters.AddWithValue("@code_b", code_b)
                Comm2.Parameters.AddWithValue("@code_da", code_da)
                Comm2.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    Comm2.ExecuteNonQuery()
                Catch ex As Exception
                    ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                Dim Comm_Sanadhazineh As New SqlClient.SqlCommand
                Comm_Sanadhazineh.Connection = ClsFunction.setcon
                ' Cost-centre entries use the same row number r, so they are shifted by the same
                ' rule to stay with their item rows. If either update throws, its error is shown and
                ' the handler returns before the insert.
                Comm_Sanadhazineh.CommandText = " update sanad2markazhazines set r= r+1  where code_s=@code_s and salmali=@salmali and r>=@r and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                Comm_Sanadhazineh.CommandType = CommandType.Text
                Comm_Sanadhazineh.Parameters.AddWithValue("@code_s", TextBox1.Text)
                Comm_Sanadhazineh.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                Comm_Sanadhazineh.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(21).Value.ToString))
                Comm_Sanadhazineh.Parameters.AddWithValue("@code_a", code_a)
                Comm_Sanadhazineh.Parameters.AddWithValue("@code_sh", code_sh)
                Comm_Sanadhazineh.Parameters.AddWithValue("@code_b", code_b)
                Comm_Sanadhazineh.Parameters.AddWithValue("@code_da", code_da)
                Comm_Sanadhazineh.Parameters.AddWithValue("@code_dy", code_dy)
                Try
                    Comm_Sanadhazineh.ExecuteNonQuery()
                Catch ex As Exception
                    ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try


                Dim np As Integer = Val(DataGridView1.CurrentRow.Cells(21).Value.ToString)
                Dim comm As New SqlClient.SqlCommand
                comm.Connection = ClsFunction.setcon
                comm.CommandText = "insert into SoratAglam2(salmali,code_s,r,mab_bad,code_a,code_sh,code_b,code_da,code_dy,sharh_articl,id_moshtari,takhfif)values(@salmali,@code_s,@r,@mab_bad,@code_a,@code_sh,@code_b,@code_da,@code_dy,@sharh_articl,@id_moshtari,@takhfif)"

                comm.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                comm.Parameters.AddWithValue("@code_s", TextBox1.Text)
                ' The grid has not been reloaded yet, so cell 21 still holds the old current r,
                ' which the two shifts above have just left free.
                comm.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(21).Value.ToString))
                comm.Parameters.AddWithValue("@mab_bad", 0)
                comm.Parameters.AddWithValue("@code_a", code_a)
                comm.Parameters.AddWithValue("@code_sh", code_sh)
                comm.Parameters.AddWithValue("@code_b", code_b)
                comm.Parameters.AddWithValue("@code_da", code_da)
                comm.Parameters.AddWithValue("@code_dy", code_dy)
                ' copysharhkoliSoratrize decides whether the new row starts with TextBox3's
                ' description or with an empty one. Its amount and discount always start at 0.
                If copysharhkoliSoratrize = False Then
                    comm.Parameters.AddWithValue("@sharh_articl", "")

                Else
                    comm.Parameters.AddWithValue("@sharh_articl", TextBox3.Text.Trim)

                End If
                comm.Parameters.AddWithValue("@id_moshtari", Val(Me.TextBoxX3.Text))
                comm.Parameters.AddWithValue("@takhfif", 0)

                ' An exception here propagates out of the handler, after both shift updates have
                ' already run.
                comm.ExecuteNonQuery()

                ' The index is saved before db_show rebuilds the rows. That lets the same grid
                ' position be made current again afterwards, at cell 2.
                Dim radif_jari As Integer = DataGridView1.CurrentCell.RowIndex
                db_show()



                DataGridView1.CurrentCell = DataGridView1.Rows(radif_jari).Cells(2)
                If DataGridView1.DisplayedRowCount(True) > 0 Then
                    DataGridView1.CurrentCell.Selected = True
                End If
            End If
        End If
        ' enter_moshkhat runs on every path that does not exit early, including when TextBox1 is
        ' blank or the grid is empty.
        enter_moshkhat()


    End Sub

    ''' <summary>
    ''' Deletes the grid's current item row and its cost-centre entries, then refreshes the grid.
    ''' Deletion happens only while t4 evaluates to 0, and a blank t4 also gives 0 through Val. Any
    ''' other value shows an information message naming the sheet number from TextBox1 instead. The
    ''' rows that remain keep their r values within this handler.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        Try

            If Val(t4.Text) = 0 Then


                ' An empty grid skips the delete and goes straight on to sabt1.
                If DataGridView1.Rows.Count > 0 Then
                    ' The only remaining row is refused before the confirmation prompt is shown.
                    If DataGridView1.Rows.Count = 1 Then
                        ShowMessage(1, "ردیف یک قابل حذف نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If

                    ' The prompt shows cell 0 of the current row, but the delete itself targets
                    ' the r in cell 21.
                    If ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        Dim comm1 As New SqlClient.SqlCommand
                        comm1.Connection = ClsFunction.setcon
                        comm1.CommandText = " delete from SoratAglam2 where r=@r and code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                        comm1.CommandType = CommandType.Text
                        ' r is bound as a string here, while the insert handler converts it with
                        ' Val.
                        comm1.Parameters.AddWithValue("@r", Convert.ToString(DataGridView1.CurrentRow.Cells(21).Value))
                        comm1.Parameters.AddWithValue("@code_s", TextBox1.Text)
                        comm1.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                        comm1.Parameters.AddWithValue("@code_a", code_a)
                        comm1.Parameters.AddWithValue("@code_sh", code_sh)
                        comm1.Parameters.AddWithValue("@code_b", code_b)
                        comm1.Parameters.AddWithValue("@code_da", code_da)
                        comm1.Parameters.AddWithValue("@code_dy", code_dy)
                        comm1.ExecuteNonQuery()
                        Dim radif_entekhab As Integer


                        ' When the last row is deleted, the previous index is kept for
                        ' reselection. Otherwise the same index is kept. At least two rows exist
                        ' here, so radif_entekhab is never negative.
                        If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                            radif_entekhab = (DataGridView1.CurrentCell.RowIndex - 1)
                        Else
                            radif_entekhab = DataGridView1.CurrentCell.RowIndex
                        End If
                        ' The cost-centre delete builds its SQL as text for FunQry. Replace
                        ' doubles each single quote, so a value such as ab'c is sent as ab''c and
                        ' stays inside its literal. Cell 21 is read before db_show, so it still
                        ' holds the deleted row's r.
                        objDbfunctions.FunQry(" delete  from sanad2markazhazines where r=" & "'" & Replace(Convert.ToString(DataGridView1.CurrentRow.Cells(21).Value), "'", "''") & "'" & "and code_s='" & Replace(TextBox1.Text, "'", "''") & "' and salmali='" & Replace(id_salmali.ToString, "'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
                        db_show()
                        ' This is kept in a Try because the reloaded grid may have no row at radif_entekhab.
                        Try
                            DataGridView1.CurrentCell = DataGridView1.Rows(radif_entekhab).Cells(1)
                        Catch ex As Exception

                        End Try
                        If DataGridView1.DisplayedRowCount(True) > 0 Then
                            DataGridView1.CurrentCell.Selected = True
                        End If

                    End If

                End If
            Else

                ShowMessage(1, "برگه شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            ' Besides a failed delete, an exception from the prompt, from FunQry or from db_show
            ' also ends the handler here.
            ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' This runs after a delete or a declined prompt. It does not run after the single-row
        ' message or a failed delete, which exit the handler.
        sabt1()
        enter_moshkhat()

    End Sub
    Private Sub del_k()
        Dim comm1 As New SqlClient.SqlCommand
        comm1.Connection = ClsFunction.setcon
        ' A row matches when mab_bad is 0, or when code_h is '0', NULL or empty. For example, a
        ' row with amount 500 and code_h '' is removed, and so is one with code_h '101' and amount
        ' 0.
        comm1.CommandText = " delete from  SoratAglam2  where code_s=@id and code_s=@code_s and ((mab_bad=0) or (code_h='0' or code_h is null or code_h='')) and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        comm1.CommandType = CommandType.Text
        comm1.Parameters.AddWithValue("@id", CStr(id))
        comm1.Parameters.AddWithValue("@code_s", Trim(TextBox1.Text))
        comm1.Parameters.AddWithValue("@salmali", id_salmali.ToString)
        comm1.Parameters.AddWithValue("@code_a", code_a)
        comm1.Parameters.AddWithValue("@code_sh", code_sh)
        comm1.Parameters.AddWithValue("@code_b", code_b)
        comm1.Parameters.AddWithValue("@code_da", code_da)
        comm1.Parameters.AddWithValue("@code_dy", code_dy)
        comm1.ExecuteNonQuery()

        ' The same command object is reused, so every parameter added above still applies. The
        ' item delete must run first so that the NOT IN subquery sees what is left. The header is
        ' removed only when that subquery returns no row for this code_s.
        comm1.CommandText = " delete from  SoratAglam1 where  code_s=@id and code_s=@code_s and   code_s not in (select  code_s from SoratAglam2 where   code_s=@id and code_s=@code_s and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy) and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
        comm1.CommandType = CommandType.Text
        comm1.ExecuteNonQuery()

    End Sub


    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click


        ne()

    End Sub
End Class
