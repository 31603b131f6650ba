' Resets the inputs of Form_tarif_hasab_Bank and saves one row of moshakhasat_fish settings from
' that form's h_ and v_ fields. The save is keyed by ten code columns. Five of them come from this
' form's code_g, code_k, code_m, code_t and code_t2, and five from set_data's code_a, code_sh,
' code_b, code_da and code_dy, so all ten must hold the intended values before sabt_tanzimatfish
' runs. The save first counts the rows matching those keys, then either inserts a new row or
' updates the existing ones with the same 36 values.
Imports System.Data.SqlClient
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts Form_tarif_hasab_Bank back to its default state: both combo boxes go to their first
    ''' entry, the check box is cleared and eight text boxes are emptied. Setting SelectedIndex to 0
    ''' throws ArgumentOutOfRangeException if a combo box has no items, so both lists must be filled
    ''' before this runs.
    ''' </summary>
    Private Sub reset_Form_tarif_hasab_Bank()
        Form_tarif_hasab_Bank.c1.SelectedIndex = 0
        Form_tarif_hasab_Bank.c2.SelectedIndex = 0
        Form_tarif_hasab_Bank.ch1.Checked = False
        Form_tarif_hasab_Bank.t1.Clear()
        Form_tarif_hasab_Bank.t2.Clear()
        Form_tarif_hasab_Bank.t3.Clear()
        Form_tarif_hasab_Bank.t4.Clear()
        Form_tarif_hasab_Bank.t5.Clear()
        Form_tarif_hasab_Bank.t6.Clear()
        Form_tarif_hasab_Bank.t7.Clear()
        Form_tarif_hasab_Bank.t8.Clear()
    End Sub


    ''' <summary>
    ''' Works as an upsert. For example, if the select returns 0 rows, the insert runs. If it
    ''' returns 1 row, that row is updated. If it returns 2 rows, both are updated, because the
    ''' update's WHERE clause uses the same ten keys.
    ''' </summary>
    Private Sub sabt_tanzimatfish()
        Dim dt As New DataTable
        ' The rows this select returns are never read; only their count is used to choose between
        ' insert and update.
        Dim selCmd As New SqlCommand(" select * from moshakhasat_fish where  code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t  and code_t2=@code_t2  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", ClsFunction.setcon())
        selCmd.CommandType = CommandType.Text
        selCmd.Parameters.AddWithValue("@code_g", code_g)
        selCmd.Parameters.AddWithValue("@code_k", code_k)
        selCmd.Parameters.AddWithValue("@code_m", code_m)
        selCmd.Parameters.AddWithValue("@code_t", code_t)
        selCmd.Parameters.AddWithValue("@code_t2", code_t2)
        selCmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        selCmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        selCmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        selCmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        selCmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        ' Fill opens the command's connection if it is closed and returns it to its previous state
        ' afterwards.
        Using da As New SqlDataAdapter(selCmd)
            da.Fill(dt)
        End Using
        Dim cmd As New SqlCommand
        ' Nothing in this method opens this connection, yet ExecuteNonQuery at the end needs it
        ' open.
        cmd.Connection = ClsFunction.setcon()
        ' A count below 1 means no matching row exists, so the insert branch runs.
        If dt.Rows.Count < 1 Then
            ' Writes the ten key columns together with all 36 h_ and v_ columns, so a new row
            ' starts fully populated.
            cmd.CommandText = "insert into moshakhasat_fish(  code_g, code_m, code_k, code_t, code_t2,   h_fish, v_fish, h_date_barge, v_date_barge, h_namesh, v_namesh,h_address,v_address, h_tadavagh, v_tadavagh, h_shomarehasab, v_shomarehasab, h_namesahebhesab,   v_namesahebhesab, h_telphon, v_telphon, h_date1, v_date1, h_shchek1, v_shchek1, h_shhasab1, v_shhasab1,h_namebank,v_namebank, h_mab1, v_mab1, h_daramad,  v_daramad ,   h_mabh, v_mabh, h_shobepayin, v_shobepayin, h_malek, v_malek, h_plak, v_plak  ,  code_a, code_sh, code_b, code_da, code_dy )values(  @code_g, @code_m, @code_k, @code_t, @code_t2,    @h_fish, @v_fish, @h_date_barge, @v_date_barge, @h_namesh, @v_namesh,@h_address,@v_address, @h_tadavagh, @v_tadavagh, @h_shomarehasab, @v_shomarehasab, @h_namesahebhesab,   @v_namesahebhesab, @h_telphon, @v_telphon, @h_date1, @v_date1, @h_shchek1, @v_shchek1, @h_shhasab1, @v_shhasab1,@h_namebank,@v_namebank, @h_mab1, @v_mab1, @h_daramad,  @v_daramad,   @h_mabh, @v_mabh, @h_shobepayin, @v_shobepayin, @h_malek, @v_malek, @h_plak, @v_plak ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            ' The key parameters are added inside each branch because both statements use them.
            ' SqlClient binds parameters by name, so the order they are added in here and below
            ' does not matter.
            cmd.Parameters.AddWithValue("@code_g", code_g)
            cmd.Parameters.AddWithValue("@code_k", code_k)
            cmd.Parameters.AddWithValue("@code_m", code_m)
            cmd.Parameters.AddWithValue("@code_t", code_t)
            cmd.Parameters.AddWithValue("@code_t2", code_t2)
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Else
            ' Sets only the 36 h_ and v_ columns and leaves the ten key columns unchanged, so the
            ' row stays findable by the same keys.
            cmd.CommandText = " update moshakhasat_fish set     h_fish=@h_fish, v_fish=@v_fish, h_date_barge=@h_date_barge, v_date_barge=@v_date_barge, h_namesh=@h_namesh, v_namesh=@v_namesh,h_address=@h_address,v_address=@v_address, h_tadavagh=@h_tadavagh, v_tadavagh=@v_tadavagh, h_shomarehasab=@h_shomarehasab, v_shomarehasab=@v_shomarehasab, h_namesahebhesab=@h_namesahebhesab,   v_namesahebhesab=@v_namesahebhesab, h_telphon=@h_telphon, v_telphon=@v_telphon, h_date1=@h_date1, v_date1=@v_date1, h_shchek1=@h_shchek1, v_shchek1=@v_shchek1, h_shhasab1=@h_shhasab1, v_shhasab1=@v_shhasab1,h_namebank=@h_namebank,v_namebank=@v_namebank, h_mab1=@h_mab1, v_mab1=@v_mab1, h_daramad=@h_daramad,  v_daramad=@v_daramad,   h_mabh=@h_mabh, v_mabh=@v_mabh, h_shobepayin=@h_shobepayin, v_shobepayin=@v_shobepayin, h_malek=@h_malek, v_malek=@v_malek, h_plak=@h_plak, v_plak=@v_plak    where code_g=@code_g and code_k=@code_k and code_t2=@code_t2 and code_m=@code_m and code_t=@code_t   and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            cmd.Parameters.AddWithValue("@code_g", code_g)
            cmd.Parameters.AddWithValue("@code_k", code_k)
            cmd.Parameters.AddWithValue("@code_t2", code_t2)
            cmd.Parameters.AddWithValue("@code_m", code_m)
            cmd.Parameters.AddWithValue("@code_t", code_t)
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            ' Text is already SqlCommand's default CommandType, so the insert branch behaves the
            ' same without this line.
            cmd.CommandType = CommandType.Text
        End If
        ' These 36 parameters are shared by both statements and are added once after the branch.
        ' Any name referenced in either SQL text must be added here, because SqlClient fails when
        ' a referenced parameter has no value. The same failure occurs if a field holds Nothing
        ' instead of DBNull.Value, since AddWithValue then leaves the parameter's value null.
        cmd.Parameters.AddWithValue("@h_fish", Form_tarif_hasab_Bank.h_fish)
        cmd.Parameters.AddWithValue("@v_fish", Form_tarif_hasab_Bank.v_fish)
        cmd.Parameters.AddWithValue("@h_date_barge", Form_tarif_hasab_Bank.h_date_barge)
        cmd.Parameters.AddWithValue("@v_date_barge", Form_tarif_hasab_Bank.v_date_barge)
        cmd.Parameters.AddWithValue("@h_namesh", Form_tarif_hasab_Bank.h_namesh)
        cmd.Parameters.AddWithValue("@v_namesh", Form_tarif_hasab_Bank.v_namesh)
        cmd.Parameters.AddWithValue("@h_tadavagh", Form_tarif_hasab_Bank.h_tadavagh)
        cmd.Parameters.AddWithValue("@v_tadavagh", Form_tarif_hasab_Bank.v_tadavagh)
        cmd.Parameters.AddWithValue("@h_shomarehasab", Form_tarif_hasab_Bank.h_shomarehasab)
        cmd.Parameters.AddWithValue("@v_shomarehasab", Form_tarif_hasab_Bank.v_shomarehasab)
        cmd.Parameters.AddWithValue("@h_namesahebhesab", Form_tarif_hasab_Bank.h_namesahebhesab)
        cmd.Parameters.AddWithValue("@v_namesahebhesab", Form_tarif_hasab_Bank.v_namesahebhesab)
        cmd.Parameters.AddWithValue("@h_address", Form_tarif_hasab_Bank.h_address)
        cmd.Parameters.AddWithValue("@v_address", Form_tarif_hasab_Bank.v_address)
        cmd.Parameters.AddWithValue("@h_telphon", Form_tarif_hasab_Bank.h_telphon)
        cmd.Parameters.AddWithValue("@v_telphon", Form_tarif_hasab_Bank.v_telphon)
        cmd.Parameters.AddWithValue("@h_date1", Form_tarif_hasab_Bank.h_date1)
        cmd.Parameters.AddWithValue("@v_date1", Form_tarif_hasab_Bank.v_date1)
        cmd.Parameters.AddWithValue("@h_shchek1", Form_tarif_hasab_Bank.h_shchek1)
        cmd.Parameters.AddWithValue("@v_shchek1", Form_tarif_hasab_Bank.v_shchek1)
        cmd.Parameters.AddWithValue("@h_shhasab1", Form_tarif_hasab_Bank.h_shhasab1)
        cmd.Parameters.AddWithValue("@v_shhasab1", Form_tarif_hasab_Bank.v_shhasab1)
        cmd.Parameters.AddWithValue("@h_namebank", Form_tarif_hasab_Bank.h_namebank)
        cmd.Parameters.AddWithValue("@v_namebank", Form_tarif_hasab_Bank.v_namebank)
        cmd.Parameters.AddWithValue("@h_mab1", Form_tarif_hasab_Bank.h_mab1)
        cmd.Parameters.AddWithValue("@v_mab1", Form_tarif_hasab_Bank.v_mab1)

        cmd.Parameters.AddWithValue("@h_daramad", Form_tarif_hasab_Bank.h_daramad)
        cmd.Parameters.AddWithValue("@v_daramad", Form_tarif_hasab_Bank.v_daramad)

        cmd.Parameters.AddWithValue("@h_mabh", Form_tarif_hasab_Bank.h_mabh)
        cmd.Parameters.AddWithValue("@v_mabh", Form_tarif_hasab_Bank.v_mabh)

        cmd.Parameters.AddWithValue("@h_shobepayin", Form_tarif_hasab_Bank.h_shobepayin)
        cmd.Parameters.AddWithValue("@v_shobepayin", Form_tarif_hasab_Bank.v_shobepayin)

        cmd.Parameters.AddWithValue("@h_malek", Form_tarif_hasab_Bank.h_malek)
        cmd.Parameters.AddWithValue("@v_malek", Form_tarif_hasab_Bank.v_malek)
        cmd.Parameters.AddWithValue("@h_plak", Form_tarif_hasab_Bank.h_plak)
        cmd.Parameters.AddWithValue("@v_plak", Form_tarif_hasab_Bank.v_plak)
        ' Runs whichever statement was chosen and ignores the affected-row count. There is no
        ' handler here, so any database error propagates to the caller.
        cmd.ExecuteNonQuery()
    End Sub
End Class
