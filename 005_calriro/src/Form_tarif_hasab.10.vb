' Saves the values held by the embedded Form_tarif_hasab_Bank1 into the moshakhasat_fish table,
' and can also clear that form's inputs. Each row is identified by ten key columns. Five of them
' come from this form's code_g, code_k, code_m, code_t and code_t2, and five come from set_data.
' sabt_tanzimatfish first looks for a row with that key, then either inserts one or updates it.
' After that, a separate update writes h_Shmeli and v_Shmeli, so it needs the row to be present by
' then. AddKeyParameters binds the same key to the select and to that final update, so all three
' statements address one row.
Imports System.Data.SqlClient
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the embedded form's inputs back to their starting state: both combo boxes go to their
    ''' first item, ch1 is unchecked, and all nine text boxes are emptied. Setting SelectedIndex to
    ''' 0 throws if a combo box has no items, so c1 and c2 must be filled before this runs.
    ''' </summary>
    Private Sub reset_Form_tarif_hasab_Bank()
        Form_tarif_hasab_Bank1.c1.SelectedIndex = 0
        Form_tarif_hasab_Bank1.c2.SelectedIndex = 0
        Form_tarif_hasab_Bank1.ch1.Checked = False
        Form_tarif_hasab_Bank1.t1.Clear()
        Form_tarif_hasab_Bank1.t2.Clear()
        Form_tarif_hasab_Bank1.t3.Clear()
        Form_tarif_hasab_Bank1.t4.Clear()
        Form_tarif_hasab_Bank1.t5.Clear()
        Form_tarif_hasab_Bank1.t6.Clear()
        Form_tarif_hasab_Bank1.t7.Clear()
        Form_tarif_hasab_Bank1.t8.Clear()
        Form_tarif_hasab_Bank1.TShSheba.Clear()

    End Sub

    ''' <summary>
    ''' Saves the embedded form's values to moshakhasat_fish as an insert-or-update on the
    ''' ten-column key. The select decides which statement runs, and the Shmeli update always runs
    ''' last.
    ''' </summary>
    Private Sub sabt_tanzimatfish()

        ' Only the row count of this table is read. The row contents are never used.
        Dim DT12 As New DataTable

        ' The filter uses the same ten key columns as the insert values and the update's where
        ' clause. Whatever row is found here is therefore the row the later statements write.
        Dim cmdSelect As New SqlCommand(" select * from moshakhasat_fish where  code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t  and code_t2=@code_t2  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", ClsFunction.setcon())
        AddKeyParameters(cmdSelect)
        ' The adapter is disposed once Fill has loaded the matching rows into DT12.
        Using da As New SqlDataAdapter(cmdSelect)
            da.Fill(DT12)
        End Using

        ' The command text is chosen below, once it is known whether a row already exists.
        Dim cmd12 As New SqlCommand
        cmd12.Connection = ClsFunction.setcon()

        ' Zero matching rows leads to the insert. One or more rows lead to the update, which
        ' changes every row that matches the key.
        If DT12.Rows.Count < 1 Then

            cmd12.CommandText = "insert into moshakhasat_fish(  code_g, code_m, code_k, code_t, code_t2,   h_fish, v_fish, h_date_barge, v_date_barge, h_namesh, v_namesh,h_address,v_address, h_tadavagh, v_tadavagh, h_shomarehasab, v_shomarehasab, h_namesahebhesab,   v_namesahebhesab, h_telphon, v_telphon, h_date1, v_date1, h_shchek1, v_shchek1, h_shhasab1, v_shhasab1,h_namebank,v_namebank, h_mab1, v_mab1, h_daramad,  v_daramad ,   h_mabh, v_mabh, h_shobepayin, v_shobepayin, h_malek, v_malek, h_plak, v_plak  ,  code_a, code_sh, code_b, code_da, code_dy )values(  @code_g, @code_m, @code_k, @code_t, @code_t2,    @h_fish, @v_fish, @h_date_barge, @v_date_barge, @h_namesh, @v_namesh,@h_address,@v_address, @h_tadavagh, @v_tadavagh, @h_shomarehasab, @v_shomarehasab, @h_namesahebhesab,   @v_namesahebhesab, @h_telphon, @v_telphon, @h_date1, @v_date1, @h_shchek1, @v_shchek1, @h_shhasab1, @v_shhasab1,@h_namebank,@v_namebank, @h_mab1, @v_mab1, @h_daramad,  @v_daramad,   @h_mabh, @v_mabh, @h_shobepayin, @v_shobepayin, @h_malek, @v_malek, @h_plak, @v_plak ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

            ' The ten key parameters are added here one by one rather than through
            ' AddKeyParameters. They carry the same values, so the new row gets the key the select
            ' searched for.
            cmd12.Parameters.AddWithValue("@code_g", code_g)
            cmd12.Parameters.AddWithValue("@code_k", code_k)
            cmd12.Parameters.AddWithValue("@code_m", code_m)
            cmd12.Parameters.AddWithValue("@code_t", code_t)
            cmd12.Parameters.AddWithValue("@code_t2", code_t2)

            cmd12.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd12.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd12.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd12.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd12.Parameters.AddWithValue("@code_dy", set_data.code_dy)

        Else
            ' The key columns are not changed by this update. Its where clause lists the same ten
            ' columns as the select, only in a different order, which makes no difference in SQL.
            cmd12.CommandText = " update moshakhasat_fish set     h_fish=@h_fish, v_fish=@v_fish, h_date_barge=@h_date_barge, v_date_barge=@v_date_barge, h_namesh=@h_namesh, v_namesh=@v_namesh,h_address=@h_address,v_address=@v_address, h_tadavagh=@h_tadavagh, v_tadavagh=@v_tadavagh, h_shomarehasab=@h_shomarehasab, v_shomarehasab=@v_shomarehasab, h_namesahebhesab=@h_namesahebhesab,   v_namesahebhesab=@v_namesahebhesab, h_telphon=@h_telphon, v_telphon=@v_telphon, h_date1=@h_date1, v_date1=@v_date1, h_shchek1=@h_shchek1, v_shchek1=@v_shchek1, h_shhasab1=@h_shhasab1, v_shhasab1=@v_shhasab1,h_namebank=@h_namebank,v_namebank=@v_namebank, h_mab1=@h_mab1, v_mab1=@v_mab1, h_daramad=@h_daramad,  v_daramad=@v_daramad,   h_mabh=@h_mabh, v_mabh=@v_mabh, h_shobepayin=@h_shobepayin, v_shobepayin=@v_shobepayin, h_malek=@h_malek, v_malek=@v_malek, h_plak=@h_plak, v_plak=@v_plak    where code_g=@code_g and code_k=@code_k and code_t2=@code_t2 and code_m=@code_m and code_t=@code_t   and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            ' The same key values are bound again here, because only one branch runs and each
            ' branch builds its own parameters.
            cmd12.Parameters.AddWithValue("@code_g", code_g)
            cmd12.Parameters.AddWithValue("@code_k", code_k)
            cmd12.Parameters.AddWithValue("@code_m", code_m)
            cmd12.Parameters.AddWithValue("@code_t", code_t)
            cmd12.Parameters.AddWithValue("@code_t2", code_t2)
            cmd12.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd12.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd12.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd12.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd12.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            cmd12.CommandType = CommandType.Text
        End If

        ' These value parameters are shared by the insert and the update. Parameters are matched
        ' by name, so adding them after CommandText is set, and in any order, still binds them
        ' correctly.
        cmd12.Parameters.AddWithValue("@h_fish", Form_tarif_hasab_Bank1.h_fish)
        cmd12.Parameters.AddWithValue("@v_fish", Form_tarif_hasab_Bank1.v_fish)
        cmd12.Parameters.AddWithValue("@h_date_barge", Form_tarif_hasab_Bank1.h_date_barge)
        cmd12.Parameters.AddWithValue("@v_date_barge", Form_tarif_hasab_Bank1.v_date_barge)
        cmd12.Parameters.AddWithValue("@h_namesh", Form_tarif_hasab_Bank1.h_namesh)
        cmd12.Parameters.AddWithValue("@v_namesh", Form_tarif_hasab_Bank1.v_namesh)
        cmd12.Parameters.AddWithValue("@h_tadavagh", Form_tarif_hasab_Bank1.h_tadavagh)
        cmd12.Parameters.AddWithValue("@v_tadavagh", Form_tarif_hasab_Bank1.v_tadavagh)
        cmd12.Parameters.AddWithValue("@h_shomarehasab", Form_tarif_hasab_Bank1.h_shomarehasab)
        cmd12.Parameters.AddWithValue("@v_shomarehasab", Form_tarif_hasab_Bank1.v_shomarehasab)
        cmd12.Parameters.AddWithValue("@h_namesahebhesab", Form_tarif_hasab_Bank1.h_namesahebhesab)
        cmd12.Parameters.AddWithValue("@v_namesahebhesab", Form_tarif_hasab_Bank1.v_namesahebhesab)
        cmd12.Parameters.AddWithValue("@h_address", Form_tarif_hasab_Bank1.h_address)
        cmd12.Parameters.AddWithValue("@v_address", Form_tarif_hasab_Bank1.v_address)
        cmd12.Parameters.AddWithValue("@h_telphon", Form_tarif_hasab_Bank1.h_telphon)
        cmd12.Parameters.AddWithValue("@v_telphon", Form_tarif_hasab_Bank1.v_telphon)
        cmd12.Parameters.AddWithValue("@h_date1", Form_tarif_hasab_Bank1.h_date1)
        cmd12.Parameters.AddWithValue("@v_date1", Form_tarif_hasab_Bank1.v_date1)
        cmd12.Parameters.AddWithValue("@h_shchek1", Form_tarif_hasab_Bank1.h_shchek1)
        cmd12.Parameters.AddWithValue("@v_shchek1", Form_tarif_hasab_Bank1.v_shchek1)
        cmd12.Parameters.AddWithValue("@h_shhasab1", Form_tarif_hasab_Bank1.h_shhasab1)
        cmd12.Parameters.AddWithValue("@v_shhasab1", Form_tarif_hasab_Bank1.v_shhasab1)
        cmd12.Parameters.AddWithValue("@h_namebank", Form_tarif_hasab_Bank1.h_namebank)
        cmd12.Parameters.AddWithValue("@v_namebank", Form_tarif_hasab_Bank1.v_namebank)
        cmd12.Parameters.AddWithValue("@h_mab1", Form_tarif_hasab_Bank1.h_mab1)
        cmd12.Parameters.AddWithValue("@v_mab1", Form_tarif_hasab_Bank1.v_mab1)
        cmd12.Parameters.AddWithValue("@h_daramad", Form_tarif_hasab_Bank1.h_daramad)
        cmd12.Parameters.AddWithValue("@v_daramad", Form_tarif_hasab_Bank1.v_daramad)
        cmd12.Parameters.AddWithValue("@h_mabh", Form_tarif_hasab_Bank1.h_mabh)
        cmd12.Parameters.AddWithValue("@v_mabh", Form_tarif_hasab_Bank1.v_mabh)
        cmd12.Parameters.AddWithValue("@h_shobepayin", Form_tarif_hasab_Bank1.h_shobepayin)
        cmd12.Parameters.AddWithValue("@v_shobepayin", Form_tarif_hasab_Bank1.v_shobepayin)
        cmd12.Parameters.AddWithValue("@h_malek", Form_tarif_hasab_Bank1.h_malek)
        cmd12.Parameters.AddWithValue("@v_malek", Form_tarif_hasab_Bank1.v_malek)
        cmd12.Parameters.AddWithValue("@h_plak", Form_tarif_hasab_Bank1.h_plak)
        cmd12.Parameters.AddWithValue("@v_plak", Form_tarif_hasab_Bank1.v_plak)
        ' If this statement throws, the exception leaves the method and the Shmeli update below
        ' never runs.
        cmd12.ExecuteNonQuery()
        ' h_Shmeli and v_Shmeli are not in the insert's column list or the first update's set
        ' list. They are written only here, after the statement above has ensured a row exists for
        ' the key.
        Dim cmdShmeli As New SqlCommand(" update moshakhasat_fish set     h_Shmeli=@h_Shmeli, v_Shmeli=@v_Shmeli    where code_g=@code_g and code_k=@code_k and code_t2=@code_t2 and code_m=@code_m and code_t=@code_t   and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", ClsFunction.setcon())
        cmdShmeli.Parameters.AddWithValue("@h_Shmeli", Form_tarif_hasab_Bank1.h_Shmeli)
        cmdShmeli.Parameters.AddWithValue("@v_Shmeli", Form_tarif_hasab_Bank1.v_Shmeli)
        ' The key parameters are added after the two value parameters. Binding is by name, so this
        ' order has no effect.
        AddKeyParameters(cmdShmeli)
        cmdShmeli.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Adds the ten key parameters to cmd. Five values are read from this form's fields and five
    ''' from set_data. Any SQL that uses it must refer to exactly these parameter names.
    ''' </summary>
    Private Sub AddKeyParameters(ByVal cmd As SqlCommand)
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
    End Sub

End Class
