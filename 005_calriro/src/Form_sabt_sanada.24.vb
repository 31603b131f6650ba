' Posts the ticked rows of the Form_Kh_moro_Daramad1 grid into sanad1 and sanad2, scoped by
' id_salmali and the code_a, code_sh, code_b, code_da and code_dy fields. sabt_Form_Kh_daramad
' either creates a new sanad1 header one above the current highest code_s or adds to the sanad
' selected in DataGridView2. A single running counter i numbers every sanad2 article it writes.
' For each ticked row it writes mab_bad articles from daramad_show or FishShow and mab_bas
' articles from daramad_daramad or FishDaramad, then stamps the code_s back on daramad1 or Fish.
' Rows imported into daramadIR are posted either one by one or as one combined set after the loop,
' depending on SabtDaramadRizIransystem, and Option Compare Text makes every = and < on strings
' below a case-insensitive text comparison.
Option Compare Text
Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports calriro.ClsFunction
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when execution reaches its last line. Every early Exit Function leaves the
    ''' result False, whether it comes from a failed check, a missing account or a caught exception.
    ''' No transaction wraps the statements, so rows inserted before such an exit stay in the
    ''' database unless one of the explicit delete statements below removes them.
    ''' </summary>
    Private Function sabt_Form_Kh_daramad() As Boolean

        Dim Table As DataTable
        Dim SDA As SqlDataAdapter
        Dim DS As DataSet
        ' Sanad holds the code_s number that every sanad2 article and the daramad1 or Fish stamp
        ' will use. Each branch below that continues past its checks sets it before the grid loop
        ' starts.
        Dim Sanad As Integer

        ' i is the running r value for sanad2 articles: every insert below uses it and then
        ' increments it, so it must be set before the grid loop and is never reset inside it. t
        ' and rah, like the later s, index rows of lookup tables, not grid rows.
        Dim t, rah, i As Integer
        Dim blnCheck As Boolean
        sabt_Form_Kh_daramad = False

        SDA = New SqlClient.SqlDataAdapter
        ' DS collects every select under a distinct table name (sanad2, sanad1, sanad, sanad11),
        ' so each result can later be read by that name without overwriting another.
        DS = New DataSet
        SDA.SelectCommand = New SqlCommand
        ' Only the select adapter uses this connection; every command further down asks setcon for
        ' its own connection.
        SDA.SelectCommand.Connection = setcon()
        Sanad = 0
        i = 0
        ' Append mode: the articles are added to the sanad whose code_s is in the first cell of
        ' DataGridView2's current row.
        If sabt_new = False Then
            ' With an empty DataGridView2 there is no current row to read, so the function leaves
            ' before touching the database and returns False.
            If DataGridView2.Rows.Count < 1 Then Exit Function

            ' max(r) of the chosen sanad gives its last article number, so the new articles
            ' continue the existing sequence instead of reusing numbers.
            SDA.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString()) & " and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            SDA.SelectCommand.CommandType = CommandType.Text
            SDA.Fill(DS, "sanad2")


            SDA.SelectCommand.CommandText = "SELECT date_s FROM  sanad1  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString()) & " and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            SDA.SelectCommand.CommandType = CommandType.Text
            SDA.Fill(DS, "sanad1")


            Sanad = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString())
            ' Example: if the sanad already has articles up to r = 7, i becomes 8. If it has none,
            ' max returns NULL, ToString yields an empty string, Val gives 0 and i starts at 1,
            ' the same start a new sanad gets.
            i = Val(DS.Tables("sanad2").Rows(0).Item(0).ToString) + 1
        End If
        If sabt_new = True Then

            ' New mode first finds the latest date_s already used in this scope, so that a new
            ' sanad cannot be dated before existing ones when date control is on.
            SDA.SelectCommand.CommandText = "SELECT max(date_s)  FROM  sanad1  where  salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            SDA.SelectCommand.CommandType = CommandType.Text
            SDA.Fill(DS, "sanad")
            ' DateChek and the stored maximum are compared as strings under Option Compare Text,
            ' so the order is chronological only when both use the same fixed-width layout. When
            ' no sanad exists yet, the maximum is NULL, its text is empty and nothing is less than
            ' it, so the check passes. The check blocks only when Form_sanad_ha1a.TestControlDate
            ' returns True; in that case the grid is refreshed through dg_show and the function
            ' returns False without writing anything.
            If Form_Kh_moro_Daramad1.DateChek < DS.Tables("sanad").Rows(0).Item(0).ToString And Form_sanad_ha1a.TestControlDate() = True Then
                Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                dg_show()
                Exit Function
            End If
            ' The new code_s is one above the highest one in scope.
            SDA.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1   where  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            SDA.SelectCommand.CommandType = CommandType.Text
            SDA.Fill(DS, "sanad11")

            Dim Com1 As SqlClient.SqlCommand
            ' An aggregate query without GROUP BY returns one row even on an empty table, so this
            ' branch is the one taken. A NULL maximum reads as 0 through Val, which gives Sanad =
            ' 1. Example: with code_s 1 to 41 present, Sanad becomes 42.
            If DS.Tables("sanad11").Rows.Count > 0 Then
                Sanad = Val(DS.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                Sanad = 1
            End If
            Com1 = New SqlClient.SqlCommand
            Com1.Connection = setcon()
            ' The header row is written before any articles, so the sanad2 rows refer to a code_s
            ' that already exists. sharh starts empty, taraz is stored True, sabt_g False, and
            ' sabt_m takes SabtSanadN.
            Com1.CommandText = "insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,code_a,code_sh,code_b,code_da,code_dy)values(@salmali,@code_s,@date_s,@sharh,@taraz,@sabt_m,@sabt_g,@code_a,@code_sh,@code_b,@code_da,@code_dy)"
            Com1.Parameters.AddWithValue("@salmali", id_salmali)
            Com1.Parameters.AddWithValue("@code_s", Sanad)
            Com1.Parameters.AddWithValue("@date_s", Form_Kh_moro_Daramad1.DateChek)
            Com1.Parameters.AddWithValue("@sharh", "")
            Com1.Parameters.AddWithValue("@taraz", True)
            Com1.Parameters.AddWithValue("@sabt_m", SabtSanadN)
            Com1.Parameters.AddWithValue("@sabt_g", False)
            Com1.Parameters.AddWithValue("@code_a", code_a)
            Com1.Parameters.AddWithValue("@code_sh", code_sh)
            Com1.Parameters.AddWithValue("@code_b", code_b)
            Com1.Parameters.AddWithValue("@code_da", code_da)
            Com1.Parameters.AddWithValue("@code_dy", code_dy)
            Com1.ExecuteNonQuery()


            ' Atf is set to the same number as code_s right after the insert, matching the freshly
            ' inserted row by code_s and the full scope.
            objDbfunctions.FunQry("update sanad1 set Atf='" & Sanad & "'  where code_s='" & Sanad & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
            ' The articles of a new sanad always start at r = 1.
            i = 1
        Else
            ' In append mode, test_sand must approve the chosen sanad before anything is added. On
            ' False the function ends with nothing written.
            If test_sand(Val(DataGridView2.CurrentRow.Cells(0).Value.ToString()), "") = False Then Exit Function
        End If
        ' sharh_fish lives outside the loops. The summed mab_bas articles and the per-row import
        ' mab_bas articles reuse whatever text the last mab_bad article built, and the combined
        ' import section overwrites it with a fixed text.
        Dim sharh_fish As String
        sharh_fish = ""

        Dim Dtcheksand As New DataTable
        ' Dtcheksand decides how mab_bas articles are built for every grid row. With no matching
        ' samat row, each mab_bad article gets its own detailed mab_bas articles. With exactly one
        ' row, amounts are summed per account after all mab_bad articles of that grid row. With
        ' more than one row, neither mab_bas block runs.
        Dtcheksand = objDbfunctions.FunQry(" select * from samat where sabtdaramadriz='0' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
        Table = New DataTable
        ' An empty grid skips all posting and also the final db_show refresh, yet the function
        ' still returns True, and a new sanad1 header created above stays without articles.
        If Form_Kh_moro_Daramad1.GridEX1.RowCount > 0 Then

            Dim nn As Integer = 0
            ' str_arz gathers the quoted ids of ticked imported rows when SabtDaramadRizIransystem
            ' is False, so that they can be posted together after the loop.
            Dim str_arz As String = ""
            Dim code_t As String

            ' Each grid row is handled in turn. Column 0 supplies the id used in every lookup,
            ' column 5 the tick, column 6 the marker that chooses between the daramad and Fish
            ' tables, and column 7 the marker that flags imported rows.
            For nn = 0 To Form_Kh_moro_Daramad1.GridEX1.RowCount - 1
                ' Imported rows jump to SabtExcel when SabtDaramadRizIransystem is on. This skips
                ' the Try block, so such a row is posted from daramadIR only and never through
                ' daramad_show or FishShow.
                If Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(7).Value).ToString) = "اکسل" Then
                    If Form_Kh_moro_Daramad1.SabtDaramadRizIransystem = True Then GoTo SabtExcel
                End If
                ' Errors inside this block are caught per grid row. The handler deletes that row's
                ' articles and ends the whole function, so later grid rows are not posted.
                Try

                    blnCheck = CBool(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(5).Value)
                    If blnCheck = True Then

                        Dim dt_daramad1 As New DataTable
                        ' The column-6 marker selects the source. A matching row is read from
                        ' daramad_show by code_d; any other value is treated as a Fish row and
                        ' read from FishShow by Id.
                        If Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(6).Value).ToString) = "درآمد" Then

                            dt_daramad1 = objDbfunctions.FunQry("select * from daramad_show where code_d=" & Val((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString) & " and salmali='" & id_salmali & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", DataType.DataTable)
                        Else
                            ' The FishShow columns are renamed to the daramad_show names
                            ' (mablag_chek, sh_chek, code_*_h_a), so the insert below can read
                            ' either source with the same column names. This select returns no
                            ' saheb_chek and no id column, which shapes the description text and
                            ' the per-row mab_bas lookup below.
                            dt_daramad1 = objDbfunctions.FunQry(" SELECT  MablageFish as  mablag_chek,ShomareFish as  sh_chek,    code_gb as code_g_h_a , code_kb as code_k_h_a , code_mb as code_m_h_a, code_tb as code_t_h_a, code_t2b as code_t2_h_a, code_hb as code_h_h_a    FROM            dbo.FishShow where Id=" & Val((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString) & " and salmali='" & id_salmali & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
                        End If
                        ' When the lookup finds nothing, the grid row gets no articles and its
                        ' daramad1 or Fish row is not stamped with Sanad, but the loop still goes
                        ' on to the next grid row.
                        If dt_daramad1.Rows.Count > 0 Then
                            ' Each source row t yields one mab_bad article followed, when
                            ' Dtcheksand is empty, by its own mab_bas articles, so the r values
                            ' interleave. Example: mab_bad at r = 1, its two mab_bas articles at r
                            ' = 2 and 3, and the next mab_bad at r = 4.
                            For t = 0 To dt_daramad1.Rows.Count - 1
                                Try
                                    ' For one specific name_shercat value the description also
                                    ' includes saheb_chek. If reading set_data or that column
                                    ' throws, as it does for FishShow rows that have no
                                    ' saheb_chek, the Catch builds the same text without it.
                                    If Fensaro.set_data.name_shercat = "شهرداری مرند" Then


                                        sharh_fish = "شماره فیش " & Trim(dt_daramad1.Rows(t).Item("sh_chek").ToString) & " - واریز کننده " & Trim(dt_daramad1.Rows(t).Item("saheb_chek").ToString) & " - بابت " & Trim(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(6).Value.ToString) & "  برگه شماره " & Trim(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value.ToString) & " - " & Trim(Form_Kh_moro_Daramad1.DateChek)

                                    Else


                                        sharh_fish = "شماره فیش " & Trim(dt_daramad1.Rows(t).Item("sh_chek").ToString) & " - بابت " & Trim(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(6).Value.ToString) & "  برگه شماره " & Trim(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value.ToString) & " - " & Trim(Form_Kh_moro_Daramad1.DateChek)

                                    End If

                                Catch ex As Exception
                                    ' Same layout as the default branch, so a missing saheb_chek
                                    ' column changes only the wording and never stops the article
                                    ' from being written.
                                    sharh_fish = "شماره فیش " & Trim(dt_daramad1.Rows(t).Item("sh_chek").ToString) & " - بابت " & Trim(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(6).Value.ToString) & "  برگه شماره " & Trim(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value.ToString) & " - " & Trim(Form_Kh_moro_Daramad1.DateChek)


                                End Try
                                Dim cmd9 As New SqlCommand
                                cmd9.Connection = setcon()


                                ' mab_bad article: the amount goes to mab_bad with mab_bas 0, and
                                ' the account codes come from the source row's code_*_h_a columns.
                                ' code_h_m repeats code_h, code_mh is 0, and code_goroh and
                                ' code_zirgoroh stay empty.
                                cmd9.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"

                                cmd9.Parameters.AddWithValue("@salmali", id_salmali)
                                cmd9.Parameters.AddWithValue("@code_s", Sanad)
                                cmd9.Parameters.AddWithValue("@r", i)
                                cmd9.Parameters.AddWithValue("@code_h", Trim(dt_daramad1.Rows(t).Item("code_h_h_a")))
                                cmd9.Parameters.AddWithValue("@code_g", Val(dt_daramad1.Rows(t).Item("code_g_h_a")))
                                cmd9.Parameters.AddWithValue("@code_k", Val(dt_daramad1.Rows(t).Item("code_k_h_a")))
                                cmd9.Parameters.AddWithValue("@code_m", Val(dt_daramad1.Rows(t).Item("code_m_h_a")))
                                cmd9.Parameters.AddWithValue("@code_t", Val(dt_daramad1.Rows(t).Item("code_t_h_a")))
                                cmd9.Parameters.AddWithValue("@code_mh", 0)
                                cmd9.Parameters.AddWithValue("@sharh_articl", sharh_fish)
                                cmd9.Parameters.AddWithValue("@mab_bad", Val(dt_daramad1.Rows(t).Item("mablag_chek")))
                                cmd9.Parameters.AddWithValue("@mab_bas", 0)
                                cmd9.Parameters.AddWithValue("@code_h_m", Trim(dt_daramad1.Rows(t).Item("code_h_h_a")))
                                cmd9.Parameters.AddWithValue("@sh_fish", Trim(dt_daramad1.Rows(t).Item("sh_chek")))
                                cmd9.Parameters.AddWithValue("@code_a", code_a)
                                cmd9.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd9.Parameters.AddWithValue("@code_b", code_b)
                                cmd9.Parameters.AddWithValue("@code_da", code_da)
                                cmd9.Parameters.AddWithValue("@code_dy", code_dy)
                                cmd9.Parameters.AddWithValue("@code_t2", Val(dt_daramad1.Rows(t).Item("code_t2_h_a")))
                                cmd9.Parameters.AddWithValue("@code_goroh", "")
                                cmd9.Parameters.AddWithValue("@code_zirgoroh", "")
                                ' sh_atf and noe_atf record which grid row and which source kind
                                ' produced the article. The Catch below deletes by exactly this
                                ' pair together with code_s, so both must be set on every article
                                ' of the row.
                                cmd9.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value.ToString))
                                cmd9.Parameters.AddWithValue("@noe_atf", Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(6).Value.ToString)))

                                cmd9.ExecuteNonQuery()
                                ' i advances after every insert, whichever block performed it, so
                                ' r stays unique within the sanad.
                                i = i + 1

                                Dim dt_daramad As DataTable
                                ' Per-row mab_bas articles are fetched inside the t loop, once for
                                ' each mab_bad article.
                                If Dtcheksand.Rows.Count = 0 Then
                                    If Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(6).Value.ToString)) = "درآمد" Then


                                        ' daramad mab_bas articles are found by the id of the
                                        ' current daramad_show row and joined to code_hasab on
                                        ' every account and scope code to obtain code_h. A
                                        ' daramad_daramad row with no matching code_hasab account
                                        ' is dropped by the inner join and produces no article.
                                        dt_daramad = objDbfunctions.FunQry(" SELECT       daramad_daramad.code_gv_daramad,daramad_daramad.code_zv_daramad,  daramad_daramad.code_g_daramad, daramad_daramad.code_k_daramad, daramad_daramad.code_m_daramad, daramad_daramad.code_t_daramad, daramad_daramad.code_t2_daramad,  daramad_daramad.mablag_chek, code_hasab.code_h  FROM            daramad_daramad INNER JOIN  code_hasab ON daramad_daramad.code_g_daramad = code_hasab.code_g AND daramad_daramad.salmali = code_hasab.salmali AND  daramad_daramad.code_k_daramad = code_hasab.code_k AND daramad_daramad.code_m_daramad = code_hasab.code_m AND  daramad_daramad.code_t_daramad = code_hasab.code_t AND daramad_daramad.code_t2_daramad = code_hasab.code_t2  AND daramad_daramad.code_dy = code_hasab.code_dy  AND daramad_daramad.code_da = code_hasab.code_da  AND daramad_daramad.code_b = code_hasab.code_b  AND daramad_daramad.code_sh = code_hasab.code_sh  AND daramad_daramad.code_a = code_hasab.code_a where daramad_daramad.id=" & Val(Trim(dt_daramad1.Rows(t).Item("id").ToString)) & " and daramad_daramad.salmali='" & id_salmali & "'   and daramad_daramad.code_a='" & code_a & "'  and daramad_daramad.code_sh='" & code_sh & "' and daramad_daramad.code_b='" & code_b & "' and daramad_daramad.code_da='" & code_da & "' and daramad_daramad.code_dy='" & code_dy & "'  ", DataType.DataTable)
                                    Else
                                        ' For Fish rows the lookup uses the grid id from column 0
                                        ' instead of a FishShow column, because the FishShow
                                        ' select above returns no id. Every source row t of the
                                        ' same grid row therefore reads the same FishDaramad
                                        ' lines.
                                        dt_daramad = objDbfunctions.FunQry(" SELECT       FishDaramad.code_gv_daramad,FishDaramad.code_zv_daramad,  FishDaramad.code_g_daramad, FishDaramad.code_k_daramad, FishDaramad.code_m_daramad, FishDaramad.code_t_daramad, FishDaramad.code_t2_daramad,  FishDaramad.mablag_chek, code_hasab.code_h  FROM            FishDaramad INNER JOIN  code_hasab ON FishDaramad.code_g_daramad = code_hasab.code_g AND FishDaramad.salmali = code_hasab.salmali AND  FishDaramad.code_k_daramad = code_hasab.code_k AND FishDaramad.code_m_daramad = code_hasab.code_m AND  FishDaramad.code_t_daramad = code_hasab.code_t AND FishDaramad.code_t2_daramad = code_hasab.code_t2  AND FishDaramad.code_dy = code_hasab.code_dy  AND FishDaramad.code_da = code_hasab.code_da  AND FishDaramad.code_b = code_hasab.code_b  AND FishDaramad.code_sh = code_hasab.code_sh  AND FishDaramad.code_a = code_hasab.code_a   where FishDaramad.id=" & Val((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString) & " and FishDaramad.salmali='" & id_salmali & "'   and FishDaramad.code_a='" & code_a & "'  and FishDaramad.code_sh='" & code_sh & "' and FishDaramad.code_b='" & code_b & "' and FishDaramad.code_da='" & code_da & "' and FishDaramad.code_dy='" & code_dy & "'  ", DataType.DataTable)
                                    End If



                                    If dt_daramad.Rows.Count > 0 Then

                                        For rah = 0 To dt_daramad.Rows.Count - 1

                                            Dim cmd10 As New SqlCommand
                                            cmd10.Connection = setcon()

                                            cmd10.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                            cmd10.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                                            cmd10.Parameters.AddWithValue("@code_s", Sanad)
                                            cmd10.Parameters.AddWithValue("@r", i)
                                            cmd10.Parameters.AddWithValue("@code_h", dt_daramad.Rows(rah).Item("code_h").ToString.Trim)
                                            cmd10.Parameters.AddWithValue("@code_g", Val(dt_daramad.Rows(rah).Item("code_g_daramad").ToString.Trim))
                                            cmd10.Parameters.AddWithValue("@code_k", Val(dt_daramad.Rows(rah).Item("code_k_daramad").ToString.Trim))
                                            cmd10.Parameters.AddWithValue("@code_m", Val(dt_daramad.Rows(rah).Item("code_m_daramad").ToString.Trim))
                                            cmd10.Parameters.AddWithValue("@code_t", Val(dt_daramad.Rows(rah).Item("code_t_daramad").ToString.Trim))
                                            ' code_mh joins code_gv_daramad and code_zv_daramad as
                                            ' text and then reads the result as a number. Example:
                                            ' code_gv 12 and code_zv 03 give 1203. A code_gv of 0
                                            ' or empty means no group, and code_mh is 0.
                                            If Val(dt_daramad.Rows(rah).Item("code_gv_daramad").ToString.Trim) = 0 Then
                                                cmd10.Parameters.AddWithValue("@code_mh", 0)
                                            Else
                                                cmd10.Parameters.AddWithValue("@code_mh", Val(dt_daramad.Rows(rah).Item("code_gv_daramad").ToString.Trim & dt_daramad.Rows(rah).Item("code_zv_daramad").ToString.Trim))
                                            End If
                                            cmd10.Parameters.AddWithValue("@sharh_articl", sharh_fish)
                                            cmd10.Parameters.AddWithValue("@mab_bad", 0)
                                            cmd10.Parameters.AddWithValue("@mab_bas", Val(dt_daramad.Rows(rah).Item("mablag_chek").ToString.Trim))
                                            ' code_h_m appends the same two parts to code_h as
                                            ' text. Example: code_h 710 with 12 and 03 gives
                                            ' 7101203. Without a group, code_h_m is just code_h.
                                            If Val(dt_daramad.Rows(rah).Item("code_gv_daramad").ToString.Trim) = 0 Then
                                                cmd10.Parameters.AddWithValue("@code_h_m", dt_daramad.Rows(rah).Item("code_h").ToString.Trim)
                                            Else
                                                cmd10.Parameters.AddWithValue("@code_h_m", dt_daramad.Rows(rah).Item("code_h").ToString.Trim & dt_daramad.Rows(rah).Item("code_gv_daramad").ToString.Trim & dt_daramad.Rows(rah).Item("code_zv_daramad").ToString.Trim)
                                            End If

                                            ' Each per-row mab_bas article carries the sh_chek of
                                            ' the source row t that it follows.
                                            cmd10.Parameters.AddWithValue("@sh_fish", Trim(dt_daramad1.Rows(t).Item("sh_chek")))
                                            cmd10.Parameters.AddWithValue("@code_a", code_a)
                                            cmd10.Parameters.AddWithValue("@code_sh", code_sh)
                                            cmd10.Parameters.AddWithValue("@code_b", code_b)
                                            cmd10.Parameters.AddWithValue("@code_da", code_da)
                                            cmd10.Parameters.AddWithValue("@code_dy", code_dy)
                                            cmd10.Parameters.AddWithValue("@code_t2", Val(dt_daramad.Rows(rah).Item("code_t2_daramad").ToString.Trim))
                                            cmd10.Parameters.AddWithValue("@code_goroh", Val(dt_daramad.Rows(rah).Item("code_gv_daramad").ToString.Trim))
                                            cmd10.Parameters.AddWithValue("@code_zirgoroh", Val(dt_daramad.Rows(rah).Item("code_zv_daramad").ToString.Trim))
                                            cmd10.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value.ToString))
                                            cmd10.Parameters.AddWithValue("@noe_atf", Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(6).Value.ToString)))
                                            cmd10.ExecuteNonQuery()
                                            i = i + 1
                                        Next
                                    End If
                                End If
                            Next
                            ' Summed mode runs once per grid row, after every mab_bad article of
                            ' that row has been written.
                            If Dtcheksand.Rows.Count = 1 Then


                                Dim dt_daramad As DataTable
                                If Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(6).Value.ToString)) = "درآمد" Then
                                    ' Amounts are summed per account and group codes across all
                                    ' daramad_show rows with this code_d. Example: three lines of
                                    ' 100, 200 and 50 on one account give a single mab_bas article
                                    ' of 350.
                                    dt_daramad = objDbfunctions.FunQry(" SELECT       daramad_daramad.code_gv_daramad,daramad_daramad.code_zv_daramad,  daramad_daramad.code_g_daramad, daramad_daramad.code_k_daramad, daramad_daramad.code_m_daramad, daramad_daramad.code_t_daramad, daramad_daramad.code_t2_daramad,  sum(daramad_daramad.mablag_chek) as mablag_chek , code_hasab.code_h  FROM            daramad_daramad INNER JOIN  code_hasab ON daramad_daramad.code_g_daramad = code_hasab.code_g AND daramad_daramad.salmali = code_hasab.salmali AND  daramad_daramad.code_k_daramad = code_hasab.code_k AND daramad_daramad.code_m_daramad = code_hasab.code_m AND  daramad_daramad.code_t_daramad = code_hasab.code_t AND daramad_daramad.code_t2_daramad = code_hasab.code_t2  AND daramad_daramad.code_dy = code_hasab.code_dy  AND daramad_daramad.code_da = code_hasab.code_da  AND daramad_daramad.code_b = code_hasab.code_b  AND daramad_daramad.code_sh = code_hasab.code_sh  AND daramad_daramad.code_a = code_hasab.code_a  where daramad_daramad.id in(select id from daramad_show where code_d=" & Val((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString) & " and salmali='" & id_salmali & "'  ) and daramad_daramad.salmali='" & id_salmali & "'   and daramad_daramad.code_a='" & code_a & "'  and daramad_daramad.code_sh='" & code_sh & "' and daramad_daramad.code_b='" & code_b & "' and daramad_daramad.code_da='" & code_da & "' and daramad_daramad.code_dy='" & code_dy & "'  group by daramad_daramad.code_gv_daramad,daramad_daramad.code_zv_daramad,  daramad_daramad.code_g_daramad, daramad_daramad.code_k_daramad, daramad_daramad.code_m_daramad, daramad_daramad.code_t_daramad, daramad_daramad.code_t2_daramad, code_hasab.code_h ", DataType.DataTable)
                                Else

                                    ' The Fish version sums the FishDaramad lines of the single
                                    ' Fish id in column 0 by the same keys.
                                    dt_daramad = objDbfunctions.FunQry(" SELECT       FishDaramad.code_gv_daramad,FishDaramad.code_zv_daramad,  FishDaramad.code_g_daramad, FishDaramad.code_k_daramad, FishDaramad.code_m_daramad, FishDaramad.code_t_daramad, FishDaramad.code_t2_daramad,  sum(FishDaramad.mablag_chek) as mablag_chek , code_hasab.code_h  FROM            FishDaramad INNER JOIN  code_hasab ON FishDaramad.code_g_daramad = code_hasab.code_g AND FishDaramad.salmali = code_hasab.salmali AND  FishDaramad.code_k_daramad = code_hasab.code_k AND FishDaramad.code_m_daramad = code_hasab.code_m AND  FishDaramad.code_t_daramad = code_hasab.code_t AND FishDaramad.code_t2_daramad = code_hasab.code_t2  AND FishDaramad.code_dy = code_hasab.code_dy  AND FishDaramad.code_da = code_hasab.code_da  AND FishDaramad.code_b = code_hasab.code_b  AND FishDaramad.code_sh = code_hasab.code_sh  AND FishDaramad.code_a = code_hasab.code_a   where FishDaramad.id=" & Val((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString) & " and FishDaramad.salmali='" & id_salmali & "'    and FishDaramad.code_a='" & code_a & "'  and FishDaramad.code_sh='" & code_sh & "' and FishDaramad.code_b='" & code_b & "' and FishDaramad.code_da='" & code_da & "' and FishDaramad.code_dy='" & code_dy & "'  group by FishDaramad.code_gv_daramad,FishDaramad.code_zv_daramad,  FishDaramad.code_g_daramad, FishDaramad.code_k_daramad, FishDaramad.code_m_daramad, FishDaramad.code_t_daramad, FishDaramad.code_t2_daramad, code_hasab.code_h ", DataType.DataTable)
                                End If
                                code_t = Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(6).Value.ToString))


                                If dt_daramad.Rows.Count > 0 Then

                                    For rah = 0 To dt_daramad.Rows.Count - 1

                                        Dim cmd10 As New SqlCommand
                                        cmd10.Connection = setcon()

                                        cmd10.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                        cmd10.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                                        cmd10.Parameters.AddWithValue("@code_s", Sanad)
                                        cmd10.Parameters.AddWithValue("@r", i)
                                        cmd10.Parameters.AddWithValue("@code_h", dt_daramad.Rows(rah).Item("code_h").ToString.Trim)
                                        cmd10.Parameters.AddWithValue("@code_g", Val(dt_daramad.Rows(rah).Item("code_g_daramad").ToString.Trim))
                                        cmd10.Parameters.AddWithValue("@code_k", Val(dt_daramad.Rows(rah).Item("code_k_daramad").ToString.Trim))
                                        cmd10.Parameters.AddWithValue("@code_m", Val(dt_daramad.Rows(rah).Item("code_m_daramad").ToString.Trim))
                                        cmd10.Parameters.AddWithValue("@code_t", Val(dt_daramad.Rows(rah).Item("code_t_daramad").ToString.Trim))
                                        If Val(dt_daramad.Rows(rah).Item("code_gv_daramad").ToString.Trim) = 0 Then
                                            cmd10.Parameters.AddWithValue("@code_mh", 0)
                                        Else
                                            cmd10.Parameters.AddWithValue("@code_mh", Val(dt_daramad.Rows(rah).Item("code_gv_daramad").ToString.Trim & dt_daramad.Rows(rah).Item("code_zv_daramad").ToString.Trim))
                                        End If

                                        ' sharh_fish still holds the text built for the last
                                        ' source row t, so every summed article of the grid row
                                        ' shares that description.
                                        cmd10.Parameters.AddWithValue("@sharh_articl", sharh_fish)
                                        cmd10.Parameters.AddWithValue("@mab_bad", 0)
                                        cmd10.Parameters.AddWithValue("@mab_bas", Val(dt_daramad.Rows(rah).Item("mablag_chek").ToString.Trim))
                                        If Val(dt_daramad.Rows(rah).Item("code_gv_daramad").ToString.Trim) = 0 Then
                                            cmd10.Parameters.AddWithValue("@code_h_m", dt_daramad.Rows(rah).Item("code_h").ToString.Trim)
                                        Else
                                            cmd10.Parameters.AddWithValue("@code_h_m", dt_daramad.Rows(rah).Item("code_h").ToString.Trim & dt_daramad.Rows(rah).Item("code_gv_daramad").ToString.Trim & dt_daramad.Rows(rah).Item("code_zv_daramad").ToString.Trim)
                                        End If
                                        ' A summed article may combine several sh_chek values, so
                                        ' sh_fish is left empty.
                                        cmd10.Parameters.AddWithValue("@sh_fish", "")
                                        cmd10.Parameters.AddWithValue("@code_a", code_a)
                                        cmd10.Parameters.AddWithValue("@code_sh", code_sh)
                                        cmd10.Parameters.AddWithValue("@code_b", code_b)
                                        cmd10.Parameters.AddWithValue("@code_da", code_da)
                                        cmd10.Parameters.AddWithValue("@code_dy", code_dy)
                                        cmd10.Parameters.AddWithValue("@code_t2", Val(dt_daramad.Rows(rah).Item("code_t2_daramad").ToString.Trim))
                                        cmd10.Parameters.AddWithValue("@code_goroh", Val(dt_daramad.Rows(rah).Item("code_gv_daramad").ToString.Trim))
                                        cmd10.Parameters.AddWithValue("@code_zirgoroh", Val(dt_daramad.Rows(rah).Item("code_zv_daramad").ToString.Trim))
                                        cmd10.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value.ToString))
                                        cmd10.Parameters.AddWithValue("@noe_atf", Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(6).Value.ToString)))

                                        cmd10.ExecuteNonQuery()

                                        i = i + 1
                                    Next
                                End If

                            End If
                            ' Once the articles are written, the source row is stamped with Sanad:
                            ' daramad1.sanad for the column-6 match and Fish.IdSanad otherwise.
                            ' This runs only when the source lookup returned rows.
                            If Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(6).Value.ToString)) = "درآمد" Then

                                Dim com As New SqlCommand
                                com.Connection = setcon()
                                com.CommandText = " update daramad1 set sanad=@sanad where code_d='" & Val((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString) & "' and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
                                com.CommandType = CommandType.Text
                                com.Parameters.AddWithValue("@sanad", Sanad)
                                com.ExecuteNonQuery()


                            Else
                                Dim com As New SqlCommand
                                com.Connection = setcon()
                                com.CommandText = " update Fish set IdSanad=@IdSanad where Id='" & Val((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString) & "' and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                                com.CommandType = CommandType.Text
                                com.Parameters.AddWithValue("@IdSanad", Sanad)
                                com.ExecuteNonQuery()

                            End If

                        End If

                    End If
                Catch ex As Exception
                    ' On any error in this grid row the message is shown first. The articles
                    ' already written for the row are then removed by code_s, sh_atf and noe_atf.
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Dim cmd_del As New SqlCommand("delete from sanad2 where code_s=@code_s and sh_atf=@sh_atf and noe_atf=@noe_atf and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", setcon())
                    ' The scope parameters @salmali to @code_dy are not added in this statement;
                    ' SetSanadFilter is called to supply them before the command runs.
                    SetSanadFilter(cmd_del)
                    cmd_del.Parameters.AddWithValue("@code_s", Sanad)
                    cmd_del.Parameters.AddWithValue("@sh_atf", Val((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString))
                    cmd_del.Parameters.AddWithValue("@noe_atf", Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(6).Value).ToString))
                    cmd_del.ExecuteNonQuery()
                    ' Articles of earlier grid rows, their daramad1 or Fish stamps and a new
                    ' sanad1 header all stay in place, and the function returns False.
                    Exit Function
                End Try

' This point is reached both by the GoTo and by normal fall-through. The condition repeats the
' jump test, so rows that fall through without the import marker, or while
' SabtDaramadRizIransystem is off, do nothing here.
SabtExcel:
                If Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(7).Value).ToString) = "اکسل" And Form_Kh_moro_Daramad1.SabtDaramadRizIransystem = True Then
                    blnCheck = CBool(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(5).Value)
                    If blnCheck = True Then
                        Dim DtDaramadIR As New DataTable
                        Dim dtcodetanzim2 As New DataTable
                        ' daramadIR rows are filtered by the current user set_data.code and this
                        ' grid id. Amounts are summed per IDNo, DDate, ANo and HNo, so one mab_bad
                        ' article is written per ANo and HNo pair. Descrip and Revenue_Name come
                        ' back as empty strings.
                        DtDaramadIR = objDbfunctions.FunQry("select  IDNo,DDate,'' as Descrip,sum(Amount) as Amount ,ANo as Bank_name,HNo,'' as Revenue_Name  from daramadIR where IdUser='" & set_data.code & "' and IDNo='" & Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString).Replace("'", "''") & "' group by  IDNo,DDate,ANo,HNo  ", DataType.DataTable)
                        If DtDaramadIR.Rows.Count > 0 Then
                            For s As Integer = 0 To DtDaramadIR.Rows.Count - 1
                                ' One specific ANo value is replaced by another before the account
                                ' lookup, so the name_m search below looks for the replacement
                                ' value.
                                If DtDaramadIR.Rows(s).Item("Bank_name").ToString.Trim = "4054031203565066" Then
                                    DtDaramadIR.Rows(s).Item("Bank_name") = "4054031203565060"
                                End If

                                ' The bank account is found by code_g 1, code_k_bank, code_m_bank
                                ' and a LIKE match of the ANo inside name_m. When several accounts
                                ' match, only the first returned row, Rows(0), is used below.
                                dtcodetanzim2 = objDbfunctions.FunQry("select * from code_hasab where code_g=1 and  code_k=" & code_k_bank & " and code_m=" & code_m_bank & " and   name_m like  N'%" & DtDaramadIR.Rows(s).Item("Bank_name").ToString.Trim.Replace("'", "''") & "%'  and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

                                ' A missing bank account shows a message, deletes this grid row's
                                ' import articles and ends the whole function. Import rows posted
                                ' earlier in the loop stay.
                                If dtcodetanzim2.Rows.Count < 1 Then
                                    Pmsgbox.ShowMessage(1, "حساب بانک " & DtDaramadIR.Rows(s).Item("Bank_name").ToString.Trim & " تعریف نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    ' The delete matches noe_atf against fixed text. That text
                                    ' equals the inserted noe_atf (column 6 plus the suffix) only
                                    ' when column 6 holds the same marker used in the comparisons
                                    ' above.
                                    objDbfunctions.FunQry("delete   from sanad2 where  code_s='" & Sanad & "' and sh_atf='" & Val((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString) & "' and   noe_atf=N'درآمداکسل'  and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                                    Exit Function
                                End If

                                If dtcodetanzim2.Rows.Count > 0 Then
                                    ' Revenue_Name is always empty from the query above, so that
                                    ' part of the description is blank.
                                    sharh_fish = "شماره فیش " & Trim(DtDaramadIR.Rows(s).Item("HNo").ToString) & " - بابت " & Trim(DtDaramadIR.Rows(s).Item("Revenue_Name").ToString) & "  برگه شماره " & Trim(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value.ToString) & " - " & Trim(Form_Kh_moro_Daramad1.DateChek)
                                    Dim cmd10 As New SqlCommand
                                    cmd10.Connection = setcon()

                                    cmd10.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                    cmd10.Parameters.AddWithValue("@salmali", id_salmali)
                                    cmd10.Parameters.AddWithValue("@code_s", Sanad)
                                    cmd10.Parameters.AddWithValue("@r", i)
                                    cmd10.Parameters.AddWithValue("@code_h", Trim(dtcodetanzim2.Rows(0).Item("code_h")))
                                    cmd10.Parameters.AddWithValue("@code_g", Val(dtcodetanzim2.Rows(0).Item("code_g")))
                                    cmd10.Parameters.AddWithValue("@code_k", Val(dtcodetanzim2.Rows(0).Item("code_k")))
                                    cmd10.Parameters.AddWithValue("@code_m", Val(dtcodetanzim2.Rows(0).Item("code_m")))
                                    cmd10.Parameters.AddWithValue("@code_t", Val(dtcodetanzim2.Rows(0).Item("code_t")))
                                    cmd10.Parameters.AddWithValue("@code_mh", 0)
                                    cmd10.Parameters.AddWithValue("@sharh_articl", sharh_fish)
                                    cmd10.Parameters.AddWithValue("@mab_bad", Val(DtDaramadIR.Rows(s).Item("Amount")))
                                    cmd10.Parameters.AddWithValue("@mab_bas", 0)
                                    cmd10.Parameters.AddWithValue("@code_h_m", Trim(dtcodetanzim2.Rows(0).Item("code_h")))
                                    cmd10.Parameters.AddWithValue("@sh_fish", Trim(DtDaramadIR.Rows(s).Item("HNo")))
                                    cmd10.Parameters.AddWithValue("@code_a", code_a)
                                    cmd10.Parameters.AddWithValue("@code_sh", code_sh)
                                    cmd10.Parameters.AddWithValue("@code_b", code_b)
                                    cmd10.Parameters.AddWithValue("@code_da", code_da)
                                    cmd10.Parameters.AddWithValue("@code_dy", code_dy)
                                    cmd10.Parameters.AddWithValue("@code_t2", Val(dtcodetanzim2.Rows(0).Item("code_t2")))
                                    cmd10.Parameters.AddWithValue("@code_goroh", "")
                                    cmd10.Parameters.AddWithValue("@code_zirgoroh", "")
                                    cmd10.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value.ToString))
                                    ' noe_atf gets the column-6 text plus a suffix. This keeps
                                    ' these articles apart from ones posted through daramad_show
                                    ' or FishShow under the same sh_atf, and it is the value the
                                    ' cleanup deletes look for.
                                    cmd10.Parameters.AddWithValue("@noe_atf", Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(6).Value.ToString)) & "اکسل")
                                    cmd10.ExecuteNonQuery()
                                    i = i + 1


                                End If
                            Next
                        End If


                        ' The mab_bas side groups the same daramadIR rows by RCode only, so
                        ' several HNo values paying into one RCode produce one article.
                        DtDaramadIR = objDbfunctions.FunQry("select sum(Amount) as Amount ,RCode  from daramadIR where IdUser='" & set_data.code & "' and IDNo='" & Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString).Replace("'", "''") & "'  group by RCode ", DataType.DataTable)
                        If DtDaramadIR.Rows.Count > 0 Then
                            For s As Integer = 0 To DtDaramadIR.Rows.Count - 1
                                ' RCode is matched exactly against the code_h of a code_g 7
                                ' account.
                                dtcodetanzim2 = objDbfunctions.FunQry("select * from code_hasab where code_g=7   and code_h=N'" & Trim(DtDaramadIR.Rows(s).Item("RCode").ToString).Replace("'", "''") & "'  and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

                                If dtcodetanzim2.Rows.Count < 1 Then

                                    ' Fallback for RCode values that start with 2: the first three
                                    ' characters plus 100 are tried, so 220310 falls back to
                                    ' 220100. An empty RCode, or one starting with 2 but shorter
                                    ' than three characters, makes Substring throw, and this
                                    ' section is outside any Try.
                                    If Trim(DtDaramadIR.Rows(s).Item("RCode").ToString).Substring(0, 1) = "2" Then
                                        dtcodetanzim2 = objDbfunctions.FunQry("select * from code_hasab where code_g=7   and code_h=N'" & Trim(DtDaramadIR.Rows(s).Item("RCode").ToString).Substring(0, 3).Replace("'", "''") & "100'  and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

                                        If dtcodetanzim2.Rows.Count < 1 Then
                                            Pmsgbox.ShowMessage(1, "حساب درآمد " & Trim(DtDaramadIR.Rows(s).Item("RCode").ToString) & " تعریف نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            ' If the fallback account is missing too, the row's
                                            ' import articles are deleted and the function ends
                                            ' with False.
                                            objDbfunctions.FunQry("delete   from sanad2 where  sh_atf='" & Val((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString) & "' and   noe_atf=N'درآمداکسل'  and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                                            Exit Function
                                        End If
                                    Else
                                        ' Any other unknown RCode ends the function the same way.
                                        Pmsgbox.ShowMessage(1, "حساب درآمد " & Trim(DtDaramadIR.Rows(s).Item("RCode").ToString) & " تعریف نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                        objDbfunctions.FunQry("delete   from sanad2 where  sh_atf='" & Val((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString) & "' and   noe_atf=N'درآمداکسل'  and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                                        Exit Function
                                    End If

                                End If

                                If dtcodetanzim2.Rows.Count > 0 Then
                                    Dim cmd10 As New SqlCommand
                                    cmd10.Connection = setcon()

                                    cmd10.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                    cmd10.Parameters.AddWithValue("@salmali", id_salmali)
                                    cmd10.Parameters.AddWithValue("@code_s", Sanad)
                                    cmd10.Parameters.AddWithValue("@r", i)
                                    cmd10.Parameters.AddWithValue("@code_h", Trim(dtcodetanzim2.Rows(0).Item("code_h")))
                                    cmd10.Parameters.AddWithValue("@code_g", Val(dtcodetanzim2.Rows(0).Item("code_g")))
                                    cmd10.Parameters.AddWithValue("@code_k", Val(dtcodetanzim2.Rows(0).Item("code_k")))
                                    cmd10.Parameters.AddWithValue("@code_m", Val(dtcodetanzim2.Rows(0).Item("code_m")))
                                    cmd10.Parameters.AddWithValue("@code_t", Val(dtcodetanzim2.Rows(0).Item("code_t")))
                                    cmd10.Parameters.AddWithValue("@code_mh", 0)
                                    cmd10.Parameters.AddWithValue("@sharh_articl", sharh_fish)
                                    cmd10.Parameters.AddWithValue("@mab_bad", 0)
                                    ' The summed amount is posted as mab_bas with an empty
                                    ' sh_fish. sharh_fish is the text of the last bank article
                                    ' above.
                                    cmd10.Parameters.AddWithValue("@mab_bas", Val(DtDaramadIR.Rows(s).Item("Amount")))
                                    cmd10.Parameters.AddWithValue("@code_h_m", Trim(dtcodetanzim2.Rows(0).Item("code_h")))
                                    cmd10.Parameters.AddWithValue("@sh_fish", "")
                                    cmd10.Parameters.AddWithValue("@code_a", code_a)
                                    cmd10.Parameters.AddWithValue("@code_sh", code_sh)
                                    cmd10.Parameters.AddWithValue("@code_b", code_b)
                                    cmd10.Parameters.AddWithValue("@code_da", code_da)
                                    cmd10.Parameters.AddWithValue("@code_dy", code_dy)
                                    cmd10.Parameters.AddWithValue("@code_t2", Val(dtcodetanzim2.Rows(0).Item("code_t2")))
                                    cmd10.Parameters.AddWithValue("@code_goroh", "")
                                    cmd10.Parameters.AddWithValue("@code_zirgoroh", "")
                                    cmd10.Parameters.AddWithValue("@sh_atf", Val(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value.ToString))
                                    cmd10.Parameters.AddWithValue("@noe_atf", Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(6).Value.ToString)) & "اکسل")

                                    cmd10.ExecuteNonQuery()

                                    i = i + 1
                                End If
                            Next
                        End If

                    End If
                End If

                ' When SabtDaramadRizIransystem is off, ticked imported rows have already passed
                ' through the Try block like any other row. Their ids are also collected here so
                ' their daramadIR amounts can be posted as one combined set after the loop.
                If Form_Kh_moro_Daramad1.SabtDaramadRizIransystem = False Then
                    blnCheck = CBool(Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(5).Value)
                    If blnCheck = True Then
                        If Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(7).Value).ToString) = "اکسل" Then
                            If str_arz = "" Then
                                ' Example: ids 15 and 22 give '15','22'. Quotes inside an id are
                                ' doubled, so the list can go straight into the IN clauses below.
                                str_arz = "'" & Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString).Replace("'", "''") & "'"
                            Else
                                str_arz = str_arz & ",'" & Trim((Form_Kh_moro_Daramad1.GridEX1.GetRow(nn).Cells(0).Value).ToString).Replace("'", "''") & "'"

                            End If
                        End If


                    End If
                End If

            Next
            ' The combined posting runs once, after all grid rows, and only if at least one
            ' imported row was collected.
            If str_arz <> "" Then
                Try

                    ' Deleting by IDNo before the insert makes a repeated posting replace the
                    ' daramadIRSabt copy instead of adding a second one.
                    objDbfunctions.FunQry("delete from daramadIRSabt        where   IDNo in(" & str_arz & ")  ", DataType.DataTable)
                    ' The copy stores set_data.code_dy, id_salmali and Sanad with each daramadIR
                    ' row of the current user and leaves Revenue_Name, Bank_name and Descrip
                    ' empty.
                    objDbfunctions.FunQry("insert into daramadIRSabt select IdUser, IDNo, EDate, HNo, HName, Type, Amount, DType, DDate, DNo, RCode,'' as  Revenue_Name, ANo,'' as  Bank_name, Total,'' as  Descrip, RV0510, RV0511,'" & set_data.code_dy & "' as code_dy," & id_salmali & " as salmali," & Sanad & "  as  code_s,NoeA  FROM            daramadIR where  IdUser='" & set_data.code & "' and IDNo in(" & str_arz & ")  ", DataType.DataTable)


                    Dim DtDaramadIR As New DataTable
                    Dim dtcodetanzim2 As New DataTable
                    ' Bank amounts are summed per DDate and ANo over all collected ids. IDNo and
                    ' HNo come back as 0 and empty because each sum spans several rows. Example:
                    ' two imports of 300 and 500 on the same ANo and DDate give one mab_bad
                    ' article of 800.
                    DtDaramadIR = objDbfunctions.FunQry("select  0 as IDNo,DDate,'' as Descrip,sum(Amount) as Amount ,ANo as Bank_name, '' as HNo,'' as Revenue_Name  from daramadIR where IdUser='" & set_data.code & "' and IDNo in(" & str_arz & ") group by  DDate,ANo  ", DataType.DataTable)
                    If DtDaramadIR.Rows.Count > 0 Then
                        For s As Integer = 0 To DtDaramadIR.Rows.Count - 1
                            ' The same ANo replacement as in the per-row section, applied before
                            ' the name_m search.
                            If DtDaramadIR.Rows(s).Item("Bank_name").ToString.Trim = "4054031203565066" Then DtDaramadIR.Rows(s).Item("Bank_name") = "4054031203565060"
                            dtcodetanzim2 = objDbfunctions.FunQry("select * from code_hasab where code_g=1 and  code_k=" & code_k_bank & " and code_m=" & code_m_bank & " and   name_m like  N'%" & DtDaramadIR.Rows(s).Item("Bank_name").ToString.Trim.Replace("'", "''") & "%'  and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

                            If dtcodetanzim2.Rows.Count < 1 Then
                                ' This cleanup removes only the combined articles, found by
                                ' code_s, sh_atf 0 and the fixed noe_atf. Articles written inside
                                ' the grid loop stay.
                                Pmsgbox.ShowMessage(1, "حساب بانک " & DtDaramadIR.Rows(s).Item("Bank_name").ToString.Trim & " تعریف نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                objDbfunctions.FunQry("delete   from sanad2 where  code_s='" & Sanad & "' and sh_atf='0' and   noe_atf=N'درآمداکسل'  and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                                Exit Function
                            End If
                            If dtcodetanzim2.Rows.Count > 0 Then
                                ' Combined articles use one fixed description instead of per-HNo
                                ' text.
                                sharh_fish = " بابت درآمد "
                                Dim cmd10 As New SqlCommand
                                cmd10.Connection = setcon()

                                cmd10.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                cmd10.Parameters.AddWithValue("@salmali", id_salmali)
                                cmd10.Parameters.AddWithValue("@code_s", Sanad)
                                cmd10.Parameters.AddWithValue("@r", i)
                                cmd10.Parameters.AddWithValue("@code_h", Trim(dtcodetanzim2.Rows(0).Item("code_h")))
                                cmd10.Parameters.AddWithValue("@code_g", Val(dtcodetanzim2.Rows(0).Item("code_g")))
                                cmd10.Parameters.AddWithValue("@code_k", Val(dtcodetanzim2.Rows(0).Item("code_k")))
                                cmd10.Parameters.AddWithValue("@code_m", Val(dtcodetanzim2.Rows(0).Item("code_m")))
                                cmd10.Parameters.AddWithValue("@code_t", Val(dtcodetanzim2.Rows(0).Item("code_t")))
                                cmd10.Parameters.AddWithValue("@code_mh", 0)
                                cmd10.Parameters.AddWithValue("@sharh_articl", sharh_fish)
                                cmd10.Parameters.AddWithValue("@mab_bad", Val(DtDaramadIR.Rows(s).Item("Amount")))
                                cmd10.Parameters.AddWithValue("@mab_bas", 0)
                                cmd10.Parameters.AddWithValue("@code_h_m", Trim(dtcodetanzim2.Rows(0).Item("code_h")))
                                cmd10.Parameters.AddWithValue("@sh_fish", Trim(DtDaramadIR.Rows(s).Item("HNo")))
                                cmd10.Parameters.AddWithValue("@code_a", code_a)
                                cmd10.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd10.Parameters.AddWithValue("@code_b", code_b)
                                cmd10.Parameters.AddWithValue("@code_da", code_da)
                                cmd10.Parameters.AddWithValue("@code_dy", code_dy)
                                cmd10.Parameters.AddWithValue("@code_t2", Val(dtcodetanzim2.Rows(0).Item("code_t2")))
                                cmd10.Parameters.AddWithValue("@code_goroh", "")
                                cmd10.Parameters.AddWithValue("@code_zirgoroh", "")
                                ' sh_atf 0 together with the fixed noe_atf marks combined
                                ' articles. This is the key the cleanup deletes and the Catch
                                ' below use.
                                cmd10.Parameters.AddWithValue("@sh_atf", 0)
                                cmd10.Parameters.AddWithValue("@noe_atf", "درآمداکسل")
                                cmd10.ExecuteNonQuery()
                                i = i + 1


                            End If
                        Next
                    End If
                    ' mab_bas side of the combined posting: one article per RCode over all
                    ' collected ids.
                    DtDaramadIR = objDbfunctions.FunQry("select sum(Amount) as Amount , RCode  from daramadIR where IdUser='" & set_data.code & "' and IDNo in(" & str_arz & ") " & " group by RCode ", DataType.DataTable)
                    If DtDaramadIR.Rows.Count > 0 Then
                        For s As Integer = 0 To DtDaramadIR.Rows.Count - 1
                            dtcodetanzim2 = objDbfunctions.FunQry("select * from code_hasab where code_g=7   and code_h=N'" & Trim(DtDaramadIR.Rows(s).Item("RCode").ToString).Replace("'", "''") & "'  and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

                            If dtcodetanzim2.Rows.Count < 1 Then
                                ' For one specific RCode and name_shercat pair, a fixed code_g 3
                                ' account is used instead. If that account is missing, no message
                                ' is shown and the article is simply skipped, because only the
                                ' count check below guards the insert. With any other
                                ' name_shercat, that RCode takes the prefix fallback.
                                If Trim(DtDaramadIR.Rows(s).Item("RCode").ToString) = "220310" And Fensaro.set_data.name_shercat = "شهرداری ملکان" Then
                                    dtcodetanzim2 = objDbfunctions.FunQry("select * from code_hasab where code_g=3   and code_h=N'3110010030098'  and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)


                                ElseIf Trim(DtDaramadIR.Rows(s).Item("RCode").ToString).Substring(0, 1) = "2" Then

                                    ' Same three-characters-plus-100 fallback as in the per-row
                                    ' section. Here a Substring failure on a short RCode lands in
                                    ' the Catch below.
                                    dtcodetanzim2 = objDbfunctions.FunQry("select * from code_hasab where code_g=7   and code_h=N'" & Trim(DtDaramadIR.Rows(s).Item("RCode").ToString).Substring(0, 3).Replace("'", "''") & "100'  and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)

                                    If dtcodetanzim2.Rows.Count < 1 Then
                                        Pmsgbox.ShowMessage(1, "حساب درآمد " & Trim(DtDaramadIR.Rows(s).Item("RCode").ToString) & " تعریف نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                        objDbfunctions.FunQry("delete   from sanad2 where  code_s='" & Sanad & "' and sh_atf='0' and  noe_atf=N'درآمداکسل'  and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                                        Exit Function
                                    End If
                                Else
                                    Pmsgbox.ShowMessage(1, "حساب درآمد " & Trim(DtDaramadIR.Rows(s).Item("RCode").ToString) & " تعریف نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    objDbfunctions.FunQry("delete   from sanad2 where  code_s='" & Sanad & "' and sh_atf='0' and   noe_atf=N'درآمداکسل'  and salmali='" & id_salmali & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                                    Exit Function
                                End If

                            End If

                            ' This is reached with an account in every case except the
                            ' name_shercat special case, because every other missing-account
                            ' branch above has already exited.
                            If dtcodetanzim2.Rows.Count > 0 Then
                                Dim cmd10 As New SqlCommand
                                cmd10.Connection = setcon()

                                cmd10.CommandText = "insert into sanad2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,sh_fish,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@mab_bas,@code_h_m,@sh_fish,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@sh_atf,@noe_atf)"
                                cmd10.Parameters.AddWithValue("@salmali", id_salmali)
                                cmd10.Parameters.AddWithValue("@code_s", Sanad)
                                cmd10.Parameters.AddWithValue("@r", i)
                                cmd10.Parameters.AddWithValue("@code_h", Trim(dtcodetanzim2.Rows(0).Item("code_h")))
                                cmd10.Parameters.AddWithValue("@code_g", Val(dtcodetanzim2.Rows(0).Item("code_g")))
                                cmd10.Parameters.AddWithValue("@code_k", Val(dtcodetanzim2.Rows(0).Item("code_k")))
                                cmd10.Parameters.AddWithValue("@code_m", Val(dtcodetanzim2.Rows(0).Item("code_m")))
                                cmd10.Parameters.AddWithValue("@code_t", Val(dtcodetanzim2.Rows(0).Item("code_t")))
                                cmd10.Parameters.AddWithValue("@code_mh", 0)
                                cmd10.Parameters.AddWithValue("@sharh_articl", sharh_fish)
                                cmd10.Parameters.AddWithValue("@mab_bad", 0)
                                cmd10.Parameters.AddWithValue("@mab_bas", Val(DtDaramadIR.Rows(s).Item("Amount")))
                                cmd10.Parameters.AddWithValue("@code_h_m", Trim(dtcodetanzim2.Rows(0).Item("code_h")))
                                cmd10.Parameters.AddWithValue("@sh_fish", "")
                                cmd10.Parameters.AddWithValue("@code_a", code_a)
                                cmd10.Parameters.AddWithValue("@code_sh", code_sh)
                                cmd10.Parameters.AddWithValue("@code_b", code_b)
                                cmd10.Parameters.AddWithValue("@code_da", code_da)
                                cmd10.Parameters.AddWithValue("@code_dy", code_dy)
                                cmd10.Parameters.AddWithValue("@code_t2", Val(dtcodetanzim2.Rows(0).Item("code_t2")))
                                cmd10.Parameters.AddWithValue("@code_goroh", "")
                                cmd10.Parameters.AddWithValue("@code_zirgoroh", "")
                                cmd10.Parameters.AddWithValue("@sh_atf", 0)
                                cmd10.Parameters.AddWithValue("@noe_atf", "درآمداکسل")

                                cmd10.ExecuteNonQuery()

                                i = i + 1
                            End If
                        Next
                    End If

                Catch ex As Exception
                    ' Any error in the combined posting removes this sanad's combined articles
                    ' (sh_atf 0 and the fixed noe_atf), with SetSanadFilter supplying the scope
                    ' parameters, and ends with False. The daramadIRSabt copy made above is not
                    ' undone.
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Dim cmd_del As New SqlCommand("delete from sanad2 where code_s=@code_s and sh_atf=@sh_atf and noe_atf=@noe_atf and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", setcon())
                    SetSanadFilter(cmd_del)
                    cmd_del.Parameters.AddWithValue("@code_s", Sanad)
                    cmd_del.Parameters.AddWithValue("@sh_atf", 0)
                    cmd_del.Parameters.AddWithValue("@noe_atf", "درآمداکسل")
                    cmd_del.ExecuteNonQuery()
                    Exit Function
                End Try

            End If
            ' The source form's grid is refreshed only when it had rows.
            Form_Kh_moro_Daramad1.db_show()
        End If


        DS = Nothing
        ' True is set only here, after every path has finished without an early exit.
        sabt_Form_Kh_daramad = True
    End Function

End Class
