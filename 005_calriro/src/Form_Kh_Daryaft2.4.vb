' Handles editing of a receipt record made of a header (daryaft1) and per-item grid rows
' (daryaft2), writing each change straight to SQL Server as the user types or moves between cells.
' Entering a grid cell sets which cells of that row may be edited, based on chek_in_sandog, the
' value in t4 and the item type text in cell 1. Typing in the header text boxes calls sabt1, which
' updates the header row. sabt2 updates one grid row. Both locate the record with the same key:
' t1, id_salmali and the code_a, code_sh, code_b, code_da and code_dy fields, plus the row number
' r for grid rows. Option Compare Text makes every = comparison of the item-type strings below a
' text comparison rather than a binary one.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Daryaft2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs each time a cell gains focus and decides how the current row may be edited. Cell 1
    ''' holds the item type and drives most of the choices. Nearly every step is wrapped in its own
    ''' empty Try/Catch, so a failure, such as a null cell value, leaves that step's settings
    ''' unapplied and the rest still runs.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

        Try
            ' The cell is unlocked first. The branches below may then lock it again through the
            ' row or column settings, so the final state depends on the order of these steps.
            DataGridView1.CurrentCell.ReadOnly = False

        Catch ex As Exception

        End Try

        ' When chek_in_sandog returns False for this row, the whole row becomes read-only and none
        ' of the per-cell rules below run.
        If chek_in_sandog(DataGridView1.CurrentCell.RowIndex, 0) = False Then
            DataGridView1.CurrentRow.ReadOnly = True
        Else
            ' set_sabt is called before any editability rule is applied, so whatever it changes is
            ' already in place when t4 is read.
            set_sabt()
            Try
                ' A zero value in t4 (Val also gives 0 for empty or non-numeric text) is the only
                ' case in which cells become editable. Any other value locks the row.
                If Val(t4.Text) = 0 Then
                    ' The grid-wide flag is cleared here so that the per-cell ReadOnly settings
                    ' that follow take effect.
                    DataGridView1.ReadOnly = False
                    DataGridView1.CurrentRow.Cells(1).ReadOnly = False
                    DataGridView1.CurrentRow.Cells(0).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(6).ReadOnly = True

                    DataGridView1.CurrentRow.Cells(8).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(10).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(11).ReadOnly = False
                    ' Cell 7 can be edited only for the "چک عادی" type. For any other type it is
                    ' locked and cleared, and cells 13 to 17 are reset to 0, so values typed
                    ' earlier under another type are discarded when the row is re-entered.
                    If Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "چک عادی" Then
                        DataGridView1.CurrentRow.Cells(7).ReadOnly = False
                    Else


                        DataGridView1.CurrentRow.Cells(7).ReadOnly = True
                        DataGridView1.CurrentRow.Cells(7).Value = ""
                        DataGridView1.CurrentRow.Cells(13).Value = 0
                        DataGridView1.CurrentRow.Cells(14).Value = 0
                        DataGridView1.CurrentRow.Cells(15).Value = 0
                        DataGridView1.CurrentRow.Cells(16).Value = 0
                        DataGridView1.CurrentRow.Cells(17).Value = 0

                    End If
                Else
                    ' A non-zero t4 locks the entire row, including cells the code above would
                    ' otherwise leave open.
                    DataGridView1.CurrentRow.ReadOnly = True
                End If
            Catch ex As Exception

            End Try
            Try
                ' Cell 6 is locked in every case, even when the earlier block failed or t4 is
                ' zero.
                DataGridView1.CurrentRow.Cells(6).ReadOnly = True
            Catch ex As Exception
            End Try
            Try
                ' HeaderText belongs to the column, not the row, so column 5's caption changes for
                ' all rows to match whichever row currently has focus.
                If Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "سند ملک" Then
                    DataGridView1.Columns(5).HeaderText = "رمز تصدیق"
                Else
                    DataGridView1.Columns(5).HeaderText = "حساب جاری"
                End If
                ' For "ضمانتامه بانکی" and "سفته", cell 5 is locked and emptied. For other types
                ' it is unlocked only when t4 is zero, which keeps the earlier row lock in place
                ' otherwise.
                If Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "ضمانتامه بانکی" Or Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "سفته" Then
                    DataGridView1.CurrentRow.Cells(5).ReadOnly = True
                    DataGridView1.CurrentRow.Cells(5).Value = ""
                Else
                    If Val(t4.Text) = 0 Then
                        DataGridView1.CurrentRow.Cells(5).ReadOnly = False
                    End If
                End If

                ' For "سند ملک" and "سفته", cell 6 is cleared and cell 32 is set to 0. sabt2 saves
                ' cell 32 as code_bank_shobe, so these types are stored with 0 there.
                If Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "سند ملک" Or Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "سفته" Then
                    DataGridView1.CurrentRow.Cells(6).Value = ""
                    DataGridView1.CurrentRow.Cells(32).Value = 0
                End If
            Catch ex As Exception

            End Try



        End If
    End Sub
    ''' <summary>
    ''' Updates the daryaft1 header row from the form's text boxes and code fields. It is called on
    ''' every KeyUp in t3, t13, t14 and t15, so each keystroke causes a database write.
    ''' </summary>
    Public Sub sabt1()

        Try
            ' Nothing is saved unless t1 matches TextBox22 after trimming and TextBox22 is not
            ' empty. If they differ, the method returns without a message.
            If Trim(t1.Text) = Trim(TextBox22.Text) And Trim(TextBox22.Text) <> "" Then
                Dim cmd As New SqlCommand
                cmd.Connection = setcon()
                cmd.CommandText = " update daryaft1 set date=@date, sharh=@sharh, nagde=@nagde, code_g_daryaftkonande=@code_g_daryaftkonande, code_k_daryaftkonande=@code_k_daryaftkonande, code_m_daryaftkonande=@code_m_daryaftkonande, code_t_daryaftkonande=@code_t_daryaftkonande,  code_t2_daryaftkonande=@code_t2_daryaftkonande, code_gv_daryaftkonande=@code_gv_daryaftkonande, code_zv_daryaftkonande=@code_zv_daryaftkonande, code_g_daramad=@code_g_daramad, code_k_daramad=@code_k_daramad, code_m_daramad=@code_m_daramad,    code_t_daramad=@code_t_daramad, code_t2_daramad=@code_t2_daramad, code_gv_daramad=@code_gv_daramad, code_zv_daramad=@code_zv_daramad, mablag_nagd=@mablag_nagd, sh_phish=@sh_phish, shomare_parvand1=@shomare_parvand1,shomarePlak=@shomarePlak, date_fish=@date_fish, kolbadahi=@kolbadahi, tasgit=@tasgit, sh_phish1=@sh_phish1, date_fish1=@date_fish1, sh_phish2=@sh_phish2, date_fish2=@date_fish2, sh_phish3=@sh_phish3, date_fish3=@date_fish3, babat=@babat where code_d=@w_code_d and salmali=@w_salmali  and code_a=@w_code_a  and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy  "
                cmd.CommandType = CommandType.Text
                ' The key is normalised through Val, so "0012" becomes 12 and is sent as the
                ' string "12". Non-numeric text becomes "0".
                cmd.Parameters.AddWithValue("@w_code_d", CStr(Val(t1.Text)))
                cmd.Parameters.AddWithValue("@w_salmali", CStr(id_salmali))
                ' If(x, "") replaces a Nothing key field with an empty string, so the WHERE clause
                ' compares against "" instead of receiving a null value.
                cmd.Parameters.AddWithValue("@w_code_a", If(code_a, ""))
                cmd.Parameters.AddWithValue("@w_code_sh", If(code_sh, ""))
                cmd.Parameters.AddWithValue("@w_code_b", If(code_b, ""))
                cmd.Parameters.AddWithValue("@w_code_da", If(code_da, ""))
                cmd.Parameters.AddWithValue("@w_code_dy", If(code_dy, ""))
                cmd.Parameters.AddWithValue("@date", Trim(t2.Text))
                cmd.Parameters.AddWithValue("@sharh", Trim(t15.Text))
                cmd.Parameters.AddWithValue("@nagde", Val(ch1.Checked))
                cmd.Parameters.AddWithValue("@code_g_daryaftkonande", code_g_daryaftkonande)
                cmd.Parameters.AddWithValue("@code_k_daryaftkonande", code_k_daryaftkonande)
                cmd.Parameters.AddWithValue("@code_m_daryaftkonande", code_m_daryaftkonande)
                cmd.Parameters.AddWithValue("@code_t_daryaftkonande", code_t_daryaftkonande)
                cmd.Parameters.AddWithValue("@code_t2_daryaftkonande", code_t2_daryaftkonande)
                cmd.Parameters.AddWithValue("@code_gv_daryaftkonande", code_gv_daryaftkonande)
                cmd.Parameters.AddWithValue("@code_zv_daryaftkonande", code_zv_daryaftkonande)
                cmd.Parameters.AddWithValue("@code_g_daramad", code_g_daramad)
                cmd.Parameters.AddWithValue("@code_k_daramad", code_k_daramad)
                cmd.Parameters.AddWithValue("@code_m_daramad", code_m_daramad)
                cmd.Parameters.AddWithValue("@code_t_daramad", code_t_daramad)
                cmd.Parameters.AddWithValue("@code_t2_daramad", code_t2_daramad)
                cmd.Parameters.AddWithValue("@code_gv_daramad", code_gv_daramad)
                cmd.Parameters.AddWithValue("@code_zv_daramad", code_zv_daramad)
                ' Thousands separators are removed before the conversion, so "1,250,000" becomes
                ' 1250000. An empty t13 or t22 makes CDec throw, and the outer Catch then skips
                ' the whole save and shows the error.
                cmd.Parameters.AddWithValue("@mablag_nagd", CDec(Replace(t13.Text, ",", "")))
                ' The text fields are trimmed before saving, so leading or trailing spaces in the
                ' boxes are never stored.
                cmd.Parameters.AddWithValue("@sh_phish", Trim(t14.Text))
                cmd.Parameters.AddWithValue("@shomare_parvand1", Trim(t3.Text))
                cmd.Parameters.AddWithValue("@shomarePlak", Trim(t21.Text))
                cmd.Parameters.AddWithValue("@date_fish", Trim(t24.Text))
                ' This follows the same comma-stripping conversion as t13. A failure here stops
                ' the save before ExecuteNonQuery, so no header columns are written.
                cmd.Parameters.AddWithValue("@kolbadahi", CDec(Replace(t22.Text, ",", "")))
                cmd.Parameters.AddWithValue("@tasgit", Trim(t23.Text))
                cmd.Parameters.AddWithValue("@sh_phish1", Trim(t51.Text))
                cmd.Parameters.AddWithValue("@date_fish1", Trim(t52.Text))
                cmd.Parameters.AddWithValue("@sh_phish2", Trim(t53.Text))
                cmd.Parameters.AddWithValue("@date_fish2", Trim(t54.Text))
                cmd.Parameters.AddWithValue("@sh_phish3", Trim(t55.Text))
                cmd.Parameters.AddWithValue("@date_fish3", Trim(t56.Text))
                cmd.Parameters.AddWithValue("@babat", Trim(t57.Text))

                ' The header update has already run by the time the optional second command
                ' starts. If that second command fails, the header change stays in place.
                cmd.ExecuteNonQuery()

                ' Only when NoeMali is 4, the seven daramad codes are also copied into
                ' daryaft_daramad for every Id that belongs to a daryaft2 row under the same
                ' header key.
                If NoeMali = 4 Then
                    Dim cmd4 As New SqlCommand
                    cmd4.Connection = setcon()
                    cmd4.CommandText = " update daryaft_daramad set code_g_daramad=@code_g_daramad, code_k_daramad=@code_k_daramad, code_m_daramad=@code_m_daramad,    code_t_daramad=@code_t_daramad, code_t2_daramad=@code_t2_daramad, code_gv_daramad=@code_gv_daramad, code_zv_daramad=@code_zv_daramad  where   Id in(select Id from daryaft2 where code_d=@w_code_d and salmali=@w_salmali  and code_a=@w_code_a  and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy ) "
                    cmd4.CommandType = CommandType.Text
                    cmd4.Parameters.AddWithValue("@w_code_d", CStr(Val(t1.Text)))
                    cmd4.Parameters.AddWithValue("@w_salmali", CStr(id_salmali))
                    cmd4.Parameters.AddWithValue("@w_code_a", If(code_a, ""))
                    cmd4.Parameters.AddWithValue("@w_code_sh", If(code_sh, ""))
                    cmd4.Parameters.AddWithValue("@w_code_b", If(code_b, ""))
                    cmd4.Parameters.AddWithValue("@w_code_da", If(code_da, ""))
                    cmd4.Parameters.AddWithValue("@w_code_dy", If(code_dy, ""))
                    cmd4.Parameters.AddWithValue("@code_g_daramad", code_g_daramad)
                    cmd4.Parameters.AddWithValue("@code_k_daramad", code_k_daramad)
                    cmd4.Parameters.AddWithValue("@code_m_daramad", code_m_daramad)
                    cmd4.Parameters.AddWithValue("@code_t_daramad", code_t_daramad)
                    cmd4.Parameters.AddWithValue("@code_t2_daramad", code_t2_daramad)
                    cmd4.Parameters.AddWithValue("@code_gv_daramad", code_gv_daramad)
                    cmd4.Parameters.AddWithValue("@code_zv_daramad", code_zv_daramad)
                    ' This inner Try reports a failure of the second update on its own, so the
                    ' outer handler does not see it and no second message appears.
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End Try
                End If


            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
    ''' <summary>
    ''' Saves the current grid row to daryaft2, matched by the header key plus the row number r
    ''' taken from cell 0. Any conversion error skips the whole update and shows the error.
    ''' </summary>
    Public Sub sabt2()
        Try

            Dim cmd3 As New SqlCommand
            cmd3.Connection = setcon()
            cmd3.CommandText = " update daryaft2 set noe_chekA=@noe_chekA, noe_chek=@noe_chek, mablag_chek=@mablag_chek, sh_chek=@sh_chek, date_chek=@date_chek, sh_jari=@sh_jari, shomare_parvand=@shomare_parvand, code_bank_shobe=@code_bank_shobe   , code_g_h_a=@code_g_h_a, code_k_h_a=@code_k_h_a, code_m_h_a=@code_m_h_a, code_t_h_a=@code_t_h_a, code_t2_h_a=@code_t2_h_a, code_gv_h_a=@code_gv_h_a, code_zv_h_a=@code_zv_h_a, code_g_t_a=@code_g_t_a,   code_k_t_a=@code_k_t_a, code_m_t_a=@code_m_t_a, code_t_t_a=@code_t_t_a, code_t2_t_a=@code_t2_t_a, code_gv_t_a=@code_gv_t_a, code_zv_t_a=@code_zv_t_a,saheb_chek=@saheb_chek ,SharhChek=@SharhChek where code_d=@w_code_d and salmali=@w_salmali  and code_a=@w_code_a  and code_sh=@w_code_sh and code_b=@w_code_b and code_da=@w_code_da and code_dy=@w_code_dy   and r=@w_r"
            cmd3.CommandType = CommandType.Text
            ' Unlike sabt1, the code_d key here is passed as the numeric result of Val rather than
            ' as a string.
            cmd3.Parameters.AddWithValue("@w_code_d", Val(t1.Text))
            cmd3.Parameters.AddWithValue("@w_salmali", CStr(id_salmali))
            cmd3.Parameters.AddWithValue("@w_code_a", If(code_a, ""))
            cmd3.Parameters.AddWithValue("@w_code_sh", If(code_sh, ""))
            cmd3.Parameters.AddWithValue("@w_code_b", If(code_b, ""))
            cmd3.Parameters.AddWithValue("@w_code_da", If(code_da, ""))
            cmd3.Parameters.AddWithValue("@w_code_dy", If(code_dy, ""))
            ' The row number comes from cell 0 through Val, so "3" matches r = 3. An empty or
            ' non-numeric cell gives 0, which matches only a row stored with r = 0.
            cmd3.Parameters.AddWithValue("@w_r", Val(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)))
            cmd3.Parameters.AddWithValue("@noe_chekA", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
            ' noe_chek is derived from the type text: "چک عادی" stores "عادی", and every other
            ' type, including an empty one, stores "تضمینی".
            If Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "چک عادی" Then
                cmd3.Parameters.AddWithValue("@noe_chek", "عادی")
            Else
                cmd3.Parameters.AddWithValue("@noe_chek", "تضمینی")
            End If
            cmd3.Parameters.AddWithValue("@mablag_chek", CDec(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)))
            cmd3.Parameters.AddWithValue("@sh_chek", Trim(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)))
            cmd3.Parameters.AddWithValue("@date_chek", Trim(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString)))
            cmd3.Parameters.AddWithValue("@sh_jari", Trim(Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString)))
            cmd3.Parameters.AddWithValue("@shomare_parvand", Trim(Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString)))
            ' Val turns an empty or DBNull-backed cell (its ToString is "") into 0. These code
            ' columns therefore receive 0 rather than an error when left blank.
            cmd3.Parameters.AddWithValue("@code_bank_shobe", Val(DataGridView1.CurrentRow.Cells(32).Value.ToString))
            ' Cells 18 to 24 fill the seven _h_a code columns and cells 25 to 31 fill the seven
            ' _t_a columns, in the same g, k, m, t, t2, gv, zv order.
            cmd3.Parameters.AddWithValue("@code_g_h_a", Val(DataGridView1.CurrentRow.Cells(18).Value.ToString))
            cmd3.Parameters.AddWithValue("@code_k_h_a", Val(DataGridView1.CurrentRow.Cells(19).Value.ToString))
            cmd3.Parameters.AddWithValue("@code_m_h_a", Val(DataGridView1.CurrentRow.Cells(20).Value.ToString))
            cmd3.Parameters.AddWithValue("@code_t_h_a", Val(DataGridView1.CurrentRow.Cells(21).Value.ToString))
            cmd3.Parameters.AddWithValue("@code_t2_h_a", Val(DataGridView1.CurrentRow.Cells(22).Value.ToString))
            cmd3.Parameters.AddWithValue("@code_gv_h_a", Val(DataGridView1.CurrentRow.Cells(23).Value.ToString))
            cmd3.Parameters.AddWithValue("@code_zv_h_a", Val(DataGridView1.CurrentRow.Cells(24).Value.ToString))
            cmd3.Parameters.AddWithValue("@code_g_t_a", Val(DataGridView1.CurrentRow.Cells(25).Value.ToString))
            cmd3.Parameters.AddWithValue("@code_k_t_a", Val(DataGridView1.CurrentRow.Cells(26).Value.ToString))
            cmd3.Parameters.AddWithValue("@code_m_t_a", Val(DataGridView1.CurrentRow.Cells(27).Value.ToString))
            cmd3.Parameters.AddWithValue("@code_t_t_a", Val(DataGridView1.CurrentRow.Cells(28).Value.ToString))
            cmd3.Parameters.AddWithValue("@code_t2_t_a", Val(DataGridView1.CurrentRow.Cells(29).Value.ToString))
            cmd3.Parameters.AddWithValue("@code_gv_t_a", Val(DataGridView1.CurrentRow.Cells(30).Value.ToString))
            cmd3.Parameters.AddWithValue("@code_zv_t_a", Val(DataGridView1.CurrentRow.Cells(31).Value.ToString))

            ' Cells 34 and 39 are read by index as well. If the grid's column order changes, the
            ' wrong values are saved without any error.
            cmd3.Parameters.AddWithValue("@saheb_chek", Trim(DataGridView1.CurrentRow.Cells(34).Value.ToString))
            cmd3.Parameters.AddWithValue("@SharhChek", Trim(DataGridView1.CurrentRow.Cells(39).Value.ToString))
            cmd3.ExecuteNonQuery()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub ch1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ch1.CheckedChanged

    End Sub

    ''' <summary>
    ''' On each key release in t13, insert runs first, but only when t17, with its commas removed,
    ''' is greater than 0. sabt1 then runs every time. Because of this order, the header update
    ''' comes after any insert on the same keystroke.
    ''' </summary>
    Private Sub t13_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t13.KeyUp
        If Val(Replace(t17.Text, ",", "")) > 0 Then
            insert()
        End If
        sabt1()

    End Sub

    ''' <summary>
    ''' Each key release in t14 saves the header through sabt1, subject to the same t1/TextBox22
    ''' check.
    ''' </summary>
    Private Sub t14_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t14.KeyUp
        sabt1()
    End Sub
    ''' <summary>
    ''' Each key release in t15 saves the header through sabt1.
    ''' </summary>
    Private Sub t15_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t15.KeyUp
        sabt1()
    End Sub

    ''' <summary>
    ''' Each key release in t3 saves the header through sabt1.
    ''' </summary>
    Private Sub t3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyUp
        sabt1()
    End Sub

End Class
