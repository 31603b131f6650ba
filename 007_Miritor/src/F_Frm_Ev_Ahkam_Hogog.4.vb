' Builds the grid of pay items for one ruling (sh_hokm) of one person and unit (code_a, code_sh,
' code_b, code_da, code_dy), and seeds amounts when the ruling has no stored rows yet. dg_show
' merges the items already saved in p_Ev_Ahkam_Hogog with items returned by a stored procedure,
' then orders them by the sort value from p_av_moarefi_mazaya. It then either copies each item's
' latest earlier amount or, when set_narmafzar.NoeMali is 3, computes amounts from the person's
' records and inserts them as new rows. Every lookup goes through FillTable, which binds the six
' ruling and unit fields from the form on each call, so those fields must be set before dg_show
' runs. The total of stored amounts ends in t4, and column editability is set last.
Imports System.Data
Imports System.Data.SqlClient
Imports calriro.modPublic
Imports Fensaro.RTL
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Partial Public Class F_Frm_Ev_Ahkam_Hogog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid columns are used by index throughout: 0 item name, 1 amount, 2 effective date, 3
    ''' olaviat, 4 code_estekhdam, 5 code_makhfi, 6 sort key. Any change to the column order in the
    ''' designer must be matched in every Cells(n) use below, including the insert parameters and
    ''' the read-only logic at the end.
    ''' </summary>
    Private Sub dg_show()
        ' i walks source or grid rows and j scans the grid for duplicate names. k records whether
        ' the copy question has already been answered during the seeding loop.
        Dim i, j, k As Integer
        ' These three deletes run on every call, before anything is read, and filter only on the
        ' item name. Rows with this name are therefore removed from the definition, characteristic
        ' and calculation tables for all records, not only for this ruling.
        objDbfunctions.FunQry(" delete from   p_av_moarefi_mazaya    where   name_mazaya=N'فوق العاده کار'  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete  from  p_av_mazaya_khososiat    where   name_mazaya=N'فوق العاده کار'  ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry(" delete   from  p_ep_hasab_mazaya     where   name_mazaya=N'فوق العاده کار'  ", ClsFunction.DataType.DataTable)
        Try
            ' Failures while clearing are ignored, so the reload continues even if the grid cannot
            ' be emptied.
            DataGridView1.Rows.Clear()

        Catch ex As Exception

        End Try
        Dim dt As New DataTable
        ' Stored items of this ruling are loaded first. s1 is appended verbatim as extra SQL, so
        ' it must be empty or a valid continuation such as an "and" condition. Ordering by olaviat
        ' keeps rows in insertion order until the grid is re-sorted.
        dt = FillTable("select name_mazaya,mablag,date_ejra,olaviat,code_estekhdam,code_makhfi from p_Ev_Ahkam_Hogog where sh_hokm=@sh_hokm      and code_a=@code_a " _
                                & " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   " & s1 & " order by olaviat")
        If dt.Rows.Count > 0 Then
            ' The loop counts dt.DefaultView but indexes dt.Rows. The two agree here because no
            ' RowFilter or Sort is set on this table.
            For i = 0 To dt.DefaultView.Count - 1
                Dim dt_sort As New DataTable
                ' Each item's sort key is looked up separately. An item without a definition row
                ' keeps -1, so after the grid sort it appears above every defined item.
                dt_sort = FillTable(" select sort from p_av_moarefi_mazaya where  name_mazaya=@name_mazaya ", "@name_mazaya", Trim(dt.Rows(i).Item(0).ToString))
                Dim sort As Double = -1
                If dt_sort.Rows.Count > 0 Then
                    sort = Val(dt_sort.Rows(0).Item(0).ToString)
                End If
                ' Val turns blank or non-numeric amounts, olaviat values and codes into 0. A
                ' malformed stored value therefore shows as 0 instead of raising an error.
                DataGridView1.Rows.Add(Trim(dt.Rows(i).Item(0).ToString), Val(dt.Rows(i).Item(1).ToString), Trim(dt.Rows(i).Item(2).ToString) _
                                       , Val(dt.Rows(i).Item(3).ToString), Val(dt.Rows(i).Item(4).ToString), Val(dt.Rows(i).Item(5).ToString), sort)
            Next
        End If
        '_________________________________________________________________________________________
        Try
            ' The procedure receives the year from characters 1–4 of date_sodor and the month from
            ' characters 6–7, which assumes a fixed-width year/month/day layout. A shorter or
            ' non-numeric date_sodor makes CInt throw; the catch then substitutes an empty table,
            ' and no procedure items are added.
            dt = objDbfunctions.Exec_SP(3, "mazaya_motabar_Ev_Ahkam_Hogog", "@sal_rooz", Mid(date_sodor, 1, 4), "@mah_rooz", CInt(Mid(date_sodor, 6, 2)), "@sh_hokm", sh_hokm, "'", "")
            ' The filter narrows the procedure result to this employment code and unit. Values are
            ' concatenated as quoted text, and s is appended verbatim, so s must be empty or a
            ' valid filter continuation that begins with an operator such as "and".
            dt.DefaultView.RowFilter = " code_estekhdam='" & code_estakhdam & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & s
        Catch ex As Exception
            dt = New DataTable
        End Try
        ' Procedure rows are read through DefaultView so that the RowFilter applies. Column 11
        ' holds the item name, column 12 the employment code, and column 0 the value stored as
        ' code_makhfi.
        If dt.DefaultView.Count > 0 Then
            For i = 0 To dt.DefaultView.Count - 1
                Dim dt1 As New DataTable
                ' flag stays True only while the procedure item's name has not been found in the
                ' grid; only then is the item added.
                Dim flag As Boolean = True
                ' This linear search compares against grid column 0 and skips names already loaded
                ' from stored rows. If the ruling already holds an item and the procedure returns
                ' the same name, only the stored row, with its real amount, remains.
                If DataGridView1.Rows.Count > 0 Then
                    For j = 0 To DataGridView1.Rows.Count - 1
                        If Trim(dt.DefaultView.Item(i).Item(11).ToString) = Trim(DataGridView1.Rows.Item(j).Cells(0).Value.ToString) Then
                            flag = False
                            Exit For
                        End If
                    Next
                End If
                If flag Then
                    dt1 = FillTable(" select sort from p_av_moarefi_mazaya where  name_mazaya=@name_mazaya ", "@name_mazaya", Trim(dt.DefaultView.Item(i).Item(11).ToString))
                    Dim sort As Double = -1
                    If dt1.Rows.Count > 0 Then
                        sort = Val(dt1.Rows(0).Item(0).ToString)
                    End If
                    ' Proposed items start with amount 0 and olaviat -1, the marker for a grid row
                    ' with no stored counterpart. Their effective date comes from data_ejra, not
                    ' from the procedure result.
                    DataGridView1.Rows.Add(Trim(dt.DefaultView.Item(i).Item(11).ToString), 0, data_ejra, -1, Val(dt.DefaultView.Item(i).Item(12).ToString), Val(dt.DefaultView.Item(i).Item(0).ToString), sort)
                End If
            Next
        End If
        '__________________________________________________________________________________________________________
        k = -1

        ' Sorting by column 6 puts items in definition order. This order matters for the
        ' calculation loop, because tot_mz is only set when its item is visited, so any item that
        ' reads tot_mz sees only the value from rows processed before it.
        DataGridView1.Sort(DataGridView1.Columns(6), System.ComponentModel.ListSortDirection.Ascending)

        If DataGridView1.Rows.Count > 0 Then
            Dim dt_stb As New DataTable
            ' This lookup only checks whether the ruling already has stored rows; the selected
            ' columns are not read. Copying or calculation happens only for a ruling with no rows,
            ' so reopening a saved ruling leaves its amounts as stored.
            dt_stb = FillTable("SELECT sabt,flag  from p_Ev_Ahkam_Hogog where sh_hokm=@sh_hokm      and code_a=@code_a " _
                                       & " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    ")
            If dt_stb.Rows.Count < 1 Then
                ' tot_mz is declared outside the row loop, so the amount computed for the "حقوق
                ' پایه" row survives into later iterations. There, the degree item for a person
                ' with NoeEsar above zero adds one thirtieth of it to its daily base.
                Dim tot_mz As Double = 0
                For i = 0 To DataGridView1.Rows.Count - 1

                    ' The previous amount comes from the row with the highest olaviat for the same
                    ' item name, person (t1.Text) and unit, across all rulings. The query does not
                    ' restrict sh_hokm, so the most recently inserted amount wins whichever ruling
                    ' held it.
                    dt = FillTable("select mablag from p_Ev_Ahkam_Hogog where name_mazaya=@name_mazaya and  code_p=@code_p      and code_a=@code_a " _
                                            & " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  " _
                                           & " and olaviat in(select max(olaviat) from p_Ev_Ahkam_Hogog where name_mazaya=@name_mazaya and  code_p=@code_p      and code_a=@code_a " _
                                            & " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   )", "@name_mazaya", Trim(DataGridView1.Rows.Item(i).Cells(0).Value.ToString), "@code_p", Trim(t1.Text))
                    ' The copy path needs both a previous amount and a NoeMali other than 3. When
                    ' NoeMali is 3, the ElseIf computes amounts whether or not a previous amount
                    ' was found. Otherwise, items without history get no stored row.
                    If dt.Rows.Count > 0 And set_narmafzar.NoeMali <> 3 Then
                        ' k starts at -1, so the question is shown once, on the first item that
                        ' has history. Answering No leaves the loop and nothing is copied. Yes
                        ' sets k to 0, and later items are copied without asking again.
                        If k = -1 Then
                            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات از حکم قبلی  کپی شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                                Exit For
                            End If
                        End If
                        k = 0


                        ' Each inserted row gets its own olaviat from max_code, fetched just
                        ' before its insert. The same value is then written into grid column 3, so
                        ' the grid row carries the olaviat of the stored row.
                        Dim max_code_olaviat As Integer = max_code()
                        '_____________________ 1395/07/10_______________________________
                        Dim cmd As New SqlClient.SqlCommand
                        cmd.Connection = ClsFunction.setcon()
                        ' The new row belongs to the current ruling and has sabt and flag both 0.
                        ' Item name, effective date and the two codes come from the grid row; the
                        ' amount is the one found on the latest earlier row.
                        cmd.CommandText = "insert into p_Ev_Ahkam_Hogog(code_p,sh_hokm,name_mazaya,mablag,date_ejra,olaviat,sabt,flag,code_estekhdam,code_makhfi    " & _
                                                                     ",  code_a, code_sh, code_b, code_da, code_dy)" & _
                                                                "values(@code_p,@sh_hokm,@name_mazaya,@mablag,@date_ejra,@olaviat,@sabt,@flag,@code_estekhdam,@code_makhfi     " & _
                                                                ",  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        cmd.Parameters.AddWithValue("@code_p", Trim(t1.Text))
                        cmd.Parameters.AddWithValue("@sh_hokm", sh_hokm)
                        cmd.Parameters.AddWithValue("@name_mazaya", Trim(DataGridView1.Rows.Item(i).Cells(0).Value.ToString))
                        cmd.Parameters.AddWithValue("@mablag", Val(dt.Rows(0).Item(0).ToString.Trim))
                        cmd.Parameters.AddWithValue("@date_ejra", Trim(DataGridView1.Rows.Item(i).Cells(2).Value.ToString))
                        cmd.Parameters.AddWithValue("@olaviat", max_code_olaviat)
                        cmd.Parameters.AddWithValue("@sabt", 0)
                        cmd.Parameters.AddWithValue("@flag", 0)
                        cmd.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView1.Rows.Item(i).Cells(4).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_makhfi", Val(DataGridView1.Rows.Item(i).Cells(5).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_a", code_a)
                        cmd.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd.Parameters.AddWithValue("@code_b", code_b)
                        cmd.Parameters.AddWithValue("@code_da", code_da)
                        cmd.Parameters.AddWithValue("@code_dy", code_dy)
                        ' A failed insert is reported to the user. The grid row is updated only after
                        ' ExecuteNonQuery succeeds, so on failure it keeps its old amount and
                        ' olaviat.
                        Try
                            cmd.ExecuteNonQuery()
                            DataGridView1.Rows.Item(i).Cells(3).Value = max_code_olaviat
                            DataGridView1.Rows.Item(i).Cells(1).Value = Val(dt.Rows(0).Item(0).ToString.Trim)
                            DataGridView1.EndEdit()
                        Catch ex As Exception
                            Pmsgbox.ShowMessage(1, ex.Message, "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End Try
                    ElseIf set_narmafzar.NoeMali = 3 Then
                        Dim mazaya As New DataTable
                        Dim ta_bimeh As New DataTable
                        Dim dt_tahsilat As New DataTable
                        Dim tedadfarzand As Double = 0
                        Dim dt_tahol As New DataTable
                        Dim dt_moshakhasat_show_param1 As New DataTable
                        Dim NoeKar As Double = 0
                        Dim NoeEsar As String = ""
                        Dim DarsadJanbazi1 As String = ""
                        Dim date_sodor_h As String = ""
                        Dim TedadDeh As Double = 0
                        Dim tahol As String = "مجرد"
                        Dim tarikh_old As String
                        ' In the calculation branch the person code is read from column 2 of the
                        ' current row of F_Frm_Ev_Ahkam's grid, not from t1.Text. That form must
                        ' therefore have a current row selected when dg_show runs.
                        dt_moshakhasat_show_param1 = FillTable("SELECT date_ejra,NoeKar,date_sodor,TedadDeh,NoeEsar,DarsadJanbazi,tahol FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=@code_p  and  sh_hokm =@sh_hokm      and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ", "@code_p", Trim(F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString))
                        If dt_moshakhasat_show_param1.Rows.Count > 0 Then
                            ' date_ejra of the matching characteristics row becomes tarikh_old,
                            ' the reference date for the child-count lookups and every
                            ' years-of-service figure below. date_sodor_h, not the form's
                            ' date_sodor, drives every threshold comparison. NoeEsar and
                            ' DarsadJanbazi1 are strings that hold a Val result, so later
                            ' comparisons convert them back to numbers.
                            tarikh_old = Trim(dt_moshakhasat_show_param1.Rows(0).Item(0).ToString)
                            NoeKar = Val(dt_moshakhasat_show_param1.Rows(0).Item(1).ToString)
                            date_sodor_h = Trim(dt_moshakhasat_show_param1.Rows(0).Item(2).ToString)
                            TedadDeh = Val(dt_moshakhasat_show_param1.Rows(0).Item(3).ToString)
                            NoeEsar = Val(dt_moshakhasat_show_param1.Rows(0).Item(4).ToString)
                            DarsadJanbazi1 = Val(dt_moshakhasat_show_param1.Rows(0).Item(5).ToString)
                            tahol = Trim(dt_moshakhasat_show_param1.Rows(0).Item(6).ToString)
                        End If
                        ' The child count comes from the latest p_ep_bime_Ejtemai record on or
                        ' before tarikh_old; the subquery picks the person's maximum tarikh_ejra.
                        ' Only when no such record exists does the fallback read tabai2 from the
                        ' latest p_ep_bime_darmani record on the same terms. With neither record,
                        ' tedadfarzand stays 0 and the per-child amount below is 0.
                        dt_tahol = FillTable(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=@code_p  and     code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and a.tarikh_ejra <= @tarikh_old and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  and b.tarikh_ejra <= @tarikh_old )  ", "@code_p", Trim(F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString), "@tarikh_old", tarikh_old)
                        If dt_tahol.Rows.Count > 0 Then
                            tedadfarzand = Val(dt_tahol.Rows(0).Item(0).ToString)
                        Else
                            dt_tahol = FillTable(" select tabai2  from p_ep_bime_darmani as a where   code_p=@code_p  and     code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and a.tarikh_ejra <= @tarikh_old and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  and b.tarikh_ejra <= @tarikh_old )  ", "@code_p", Trim(F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString), "@tarikh_old", tarikh_old)
                            If dt_tahol.Rows.Count > 0 Then
                                tedadfarzand = Val(dt_tahol.Rows(0).Item(0).ToString)
                            End If
                        End If
                        ' daraje defaults to 1. A unit without a dehyari record is therefore
                        ' treated as the lowest pair in the daraje bands of the supervisory and
                        ' job rules.
                        Dim daraje As Double = 1
                        Dim Sabege As Double = 0
                        Dim SabegeDehtar As Double = 0
                        Dim tahsilat As String = ""
                        ' Only the record flagged balatarin='1' is read. Its name_madrak is later
                        ' compared with exact literals, so a stored name that differs in spelling
                        ' or spacing matches no degree percentage.
                        dt_tahsilat = FillTable("SELECT name_madrak from p_ep_tahsilat_show where  balatarin='1' and code_p = @code_p and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", "@code_p", Trim(F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString))
                        If dt_tahsilat.Rows.Count > 0 Then
                            tahsilat = Trim(dt_tahsilat.Rows(0).Item(0).ToString)
                        End If
                        Dim jamiyat As Double = 0
                        ' jamiyat comes from show_dehyari for this unit. It is consulted only in
                        ' the test above 10000 that selects the 7% rate in the job bands.
                        mazaya = FillTable(" select  Jamiyat  from  show_dehyari  where  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ")
                        If mazaya.Rows.Count > 0 Then
                            jamiyat = Val(mazaya.Rows(0).Item(0).ToString)
                        End If
                        Dim ghanon As Boolean = False
                        Dim enteghal As Boolean = False
                        Dim noe_estekhdam As Double = 1
                        Dim date_estakhdam_h As String = ""
                        ' Employment attributes come from the characteristics row with the highest
                        ' olaviat for the person, which need not be the row read earlier. Sabege
                        ' and SabegeDehtar feed the first base figure, and Sabege also gates the
                        ' per-child item. Shagel and Shagelkh become ghanon and enteghal, and
                        ' code_estakhdam chooses between the daraje and TedadDeh rules.
                        mazaya = FillTable("SELECT date_estakhdam,Sabege,Shagel,SabegeDehtar,code_estakhdam,Shagelkh FROM p_Ev_Ahkam_Moshakhasat_show where code_p=@code_p      and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   AND olaviat IN (SELECT MAX(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show  where   code_p=@code_p      and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   )", "@code_p", Trim(F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString))
                        If mazaya.Rows.Count > 0 Then
                            Sabege = Val(mazaya.Rows(0).Item(1).ToString)
                            ghanon = CBool(mazaya.Rows(0).Item(2))
                            SabegeDehtar = Val(mazaya.Rows(0).Item(3).ToString)
                            noe_estekhdam = Val(mazaya.Rows(0).Item(4).ToString)
                            enteghal = CBool(mazaya.Rows(0).Item(5))
                            date_estakhdam_h = mazaya.Rows(0).Item(0).ToString.Trim
                        End If
                        '______________________________مزایا______________________
                        mazaya = FillTable("select sum(magdar) from  p_M_Mohasebe_Hogog  where name_amalkar=N'کارکرد موثر'  and code_p=@code_p    and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", "@code_p", Trim(F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString))
                        If mazaya.Rows.Count > 0 Then
                        End If
                        ''''''''''''''''''''' بیمه
                        ta_bimeh = FillTable("select Daraje from dehyari where  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
                        ' The unit's Daraje is read through Val, so a non-numeric value becomes 0
                        ' and matches none of the daraje pairs.
                        If ta_bimeh.Rows.Count > 0 Then
                            daraje = Val(ta_bimeh.Rows(0).Item(0).ToString)
                        End If
                        Dim mblgh As Double = 0
                        Dim faced_kol As Double = 0
                        Dim tarikhesaben As Long
                        ' faced_kol is chosen by comparing date_sodor_h as text. This works
                        ' because the dates are fixed-width year/month/day strings, so text order
                        ' matches date order. The checks run from earliest to latest and each
                        ' later match overwrites the value, so the last threshold the issue date
                        ' reaches decides faced_kol.
                        If date_sodor_h < "1399/04/01" Then
                            faced_kol = 611809
                        Else
                            faced_kol = 636809
                        End If
                        If date_sodor_h < "1399/01/01" And date_sodor_h >= "1398/01/01" Then
                            faced_kol = 505627
                        End If
                        If date_sodor_h >= "1400/01/01" Then
                            faced_kol = 885165
                        End If
                        If date_sodor_h >= "1401/01/01" Then
                            faced_kol = 1393250
                        End If
                        If date_sodor_h >= "1402/01/01" Then
                            faced_kol = 1769428
                        End If
                        If date_sodor_h >= "1403/01/01" Then
                            faced_kol = 2388728
                        End If
                        ' For this item the amount starts from a fixed figure when the service
                        ' count exceeds 365: SabegeDehtar is used when noe_estekhdam is 1, Sabege
                        ' otherwise. The date-range blocks that follow replace that figure with a
                        ' table value indexed by years of service.
                        If Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) = "حقوق پایه" Then

                            If noe_estekhdam = 1 Then
                                If SabegeDehtar > 365 Then
                                    If date_sodor_h < "1399/04/01" Then
                                        mblgh = 1749990
                                    Else
                                        mblgh = 999990
                                    End If
                                End If
                            Else
                                If Sabege > 365 Then
                                    If date_sodor_h < "1399/04/01" Then
                                        mblgh = 1749990
                                    Else
                                        mblgh = 999990
                                    End If
                                End If
                            End If
                            If date_sodor_h >= "1398/01/01" And date_sodor_h < "1399/01/01" Then
                                If date_estakhdam_h <> "" Then
                                    ' DateDiff with DateInterval.Year counts calendar-year
                                    ' boundaries between the two dates after they pass through
                                    ' shamsi_to_miliadi.tabdil and CDate; it does not count full
                                    ' years served. Two dates a few days apart that straddle a
                                    ' year boundary already give 1. A count missing from the
                                    ' table, such as 0, leaves the earlier figure unchanged.
                                    Dim sal As Long = DateDiff(DateInterval.Year, CDate(shamsi_to_miliadi.tabdil(date_estakhdam_h)), CDate(shamsi_to_miliadi.tabdil(tarikh_old)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                                    If sal = 1 Then
                                        mblgh = 2554980
                                    End If
                                    If sal = 2 Then
                                        mblgh = 3217710
                                    End If
                                    If sal = 3 Then
                                        mblgh = 3949410
                                    End If
                                    If sal = 4 Then
                                        mblgh = 4431420
                                    End If
                                    If sal = 5 Then
                                        mblgh = 4980990
                                    End If
                                    If sal = 6 Then
                                        mblgh = 5302410
                                    End If
                                    If sal >= 7 Then
                                        mblgh = 5518440
                                    End If
                                End If
                            End If
                            ' The Else part is reached only when the issue date falls outside this
                            ' first range. Its own range test therefore covers only the rest of
                            ' that span up to the next threshold.
                            If date_sodor_h >= "1399/01/01" And date_sodor_h < "1399/04/01" Then
                                If date_estakhdam_h <> "" Then
                                    Dim sal As Long = DateDiff(DateInterval.Year, CDate(shamsi_to_miliadi.tabdil(date_estakhdam_h)), CDate(shamsi_to_miliadi.tabdil(tarikh_old)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                                    If sal = 1 Then
                                        mblgh = 1749990
                                    End If
                                    If sal = 2 Then
                                        mblgh = 2554980
                                    End If
                                    If sal = 3 Then
                                        mblgh = 3217710
                                    End If
                                    If sal = 4 Then
                                        mblgh = 3949410
                                    End If
                                    If sal = 5 Then
                                        mblgh = 4431420
                                    End If
                                    If sal = 6 Then
                                        mblgh = 4980990
                                    End If
                                    If sal = 7 Then
                                        mblgh = 5302410
                                    End If
                                    If sal >= 8 Then
                                        mblgh = 5518440
                                    End If
                                End If
                            Else
                                If date_sodor_h >= "1399/01/01" And date_sodor_h < "1399/09/01" Then
                                    If date_estakhdam_h <> "" Then
                                        Dim sal As Long = DateDiff(DateInterval.Year, CDate(shamsi_to_miliadi.tabdil(date_estakhdam_h)), CDate(shamsi_to_miliadi.tabdil(tarikh_old)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                                        If sal = 1 Then
                                            mblgh = 999990
                                        End If
                                        If sal = 2 Then
                                            mblgh = 1804980
                                        End If
                                        If sal = 3 Then
                                            mblgh = 2467710
                                        End If
                                        If sal = 4 Then
                                            mblgh = 3199410
                                        End If
                                        If sal = 5 Then
                                            mblgh = 3681420
                                        End If
                                        If sal = 6 Then
                                            mblgh = 4230990
                                        End If
                                        If sal = 7 Then
                                            mblgh = 4552410
                                        End If
                                        If sal >= 8 Then
                                            mblgh = 4768440
                                        End If
                                    End If
                                End If

                            End If
                            If date_sodor_h >= "1399/09/01" Then
                                If date_estakhdam_h <> "" Then
                                    Dim sal As Long = DateDiff(DateInterval.Year, CDate(shamsi_to_miliadi.tabdil(date_estakhdam_h)), CDate(shamsi_to_miliadi.tabdil(tarikh_old)), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                                    If sal = 1 Then
                                        mblgh = 999990
                                    End If
                                    If sal = 2 Then
                                        mblgh = 1804980
                                    End If
                                    If sal = 3 Then
                                        mblgh = 2467710
                                    End If
                                    If sal = 4 Then
                                        mblgh = 3199410
                                    End If
                                    If sal = 5 Then
                                        mblgh = 3681420
                                    End If
                                    If sal = 6 Then
                                        mblgh = 4230990
                                    End If
                                    If sal = 7 Then
                                        mblgh = 4552410
                                    End If
                                    If sal = 8 Then
                                        mblgh = 4768440
                                    End If
                                    If sal = 9 Then
                                        mblgh = 4966500
                                    End If
                                    If sal = 10 Then
                                        mblgh = 5136030
                                    End If
                                    If sal = 11 Then
                                        mblgh = 5315670
                                    End If
                                    If sal = 12 Then
                                        mblgh = 5315670
                                    End If
                                    If sal = 13 Then
                                        mblgh = 5562120
                                    End If
                                    If sal = 14 Then
                                        mblgh = 5694450
                                    End If
                                    If sal = 15 Then
                                        mblgh = 5840190
                                    End If
                                    If sal = 16 Then
                                        mblgh = 5971020
                                    End If
                                    If sal >= 17 Then
                                        mblgh = 6086400
                                    End If

                                End If
                            End If
                            ' From this threshold on, years of service are the ShamsiDateDiff
                            ' result divided by 365 and truncated by Int, and mblgh is reset to 0
                            ' first, so less than one year yields no amount. For example, a result
                            ' of 800 gives Int(2.19) = 2 and the value listed for 2.
                            If date_sodor_h >= "1400/01/01" Then
                                If date_estakhdam_h <> "" Then
                                    mblgh = 0
                                    tarikhesaben = ShamsiDateDiff(date_estakhdam_h, tarikh_old, "/")
                                    tarikhesaben = Int(tarikhesaben / 365)
                                    If tarikhesaben = 1 Then
                                        mblgh = 1400010
                                    End If
                                    If tarikhesaben = 2 Then
                                        mblgh = 2660010
                                    End If
                                    If tarikhesaben = 3 Then
                                        mblgh = 3674280
                                    End If
                                    If tarikhesaben = 4 Then
                                        mblgh = 4509330
                                    End If
                                    If tarikhesaben = 5 Then
                                        mblgh = 5431260
                                    End If
                                    If tarikhesaben = 6 Then
                                        mblgh = 6038610
                                    End If
                                    If tarikhesaben = 7 Then
                                        mblgh = 6731070
                                    End If
                                    If tarikhesaben = 8 Then
                                        mblgh = 7136040
                                    End If
                                    If tarikhesaben = 9 Then
                                        mblgh = 7408230
                                    End If
                                    If tarikhesaben = 10 Then
                                        mblgh = 7657800
                                    End If
                                    If tarikhesaben = 11 Then
                                        mblgh = 7871400
                                    End If
                                    If tarikhesaben = 12 Then
                                        mblgh = 8097750
                                    End If
                                    If tarikhesaben = 13 Then
                                        mblgh = 8249280
                                    End If
                                    If tarikhesaben = 14 Then
                                        mblgh = 8408280
                                    End If
                                    If tarikhesaben = 15 Then
                                        mblgh = 8575080
                                    End If
                                    If tarikhesaben = 16 Then
                                        mblgh = 8758650
                                    End If
                                    If tarikhesaben >= 17 Then
                                        mblgh = 8923500
                                    End If
                                    ' Both tail checks apply when tarikhesaben is 18 or more, and
                                    ' the second overwrites the first. So 17 gets one value and
                                    ' every count from 18 up gets the other.
                                    If tarikhesaben >= 18 Then
                                        mblgh = 9068880
                                    End If

                                End If
                            End If
                            ' These blocks are not exclusive with the earlier ones. For an issue
                            ' date past several thresholds, each block recomputes mblgh in turn,
                            ' and the block for the latest threshold reached determines the
                            ' result.
                            If date_sodor_h >= "1401/01/01" Then
                                If date_estakhdam_h <> "" Then
                                    mblgh = 0
                                    tarikhesaben = ShamsiDateDiff(date_estakhdam_h, tarikh_old, "/")
                                    tarikhesaben = Int(tarikhesaben / 365)

                                    If tarikhesaben = 1 Then
                                        mblgh = 2100000
                                    End If
                                    If tarikhesaben = 2 Then
                                        mblgh = 4032000
                                    End If
                                    If tarikhesaben = 3 Then
                                        mblgh = 5770800
                                    End If
                                    If tarikhesaben = 4 Then
                                        mblgh = 7170510
                                    End If
                                    If tarikhesaben = 5 Then
                                        mblgh = 8322870
                                    End If
                                    If tarikhesaben = 6 Then
                                        mblgh = 9595140
                                    End If
                                    If tarikhesaben = 7 Then
                                        mblgh = 10433280
                                    End If
                                    If tarikhesaben = 8 Then
                                        mblgh = 11388870
                                    End If
                                    If tarikhesaben = 9 Then
                                        mblgh = 11947740
                                    End If
                                    If tarikhesaben = 10 Then
                                        mblgh = 12323370
                                    End If
                                    If tarikhesaben = 11 Then
                                        mblgh = 12667770
                                    End If
                                    If tarikhesaben = 12 Then
                                        mblgh = 12962520
                                    End If
                                    If tarikhesaben = 13 Then
                                        mblgh = 13274910
                                    End If
                                    If tarikhesaben = 14 Then
                                        mblgh = 13484010
                                    End If
                                    If tarikhesaben = 15 Then
                                        mblgh = 13703430
                                    End If
                                    If tarikhesaben = 16 Then
                                        mblgh = 13933620
                                    End If
                                    If tarikhesaben >= 17 Then
                                        mblgh = 14186940
                                    End If
                                    If tarikhesaben >= 18 Then
                                        mblgh = 14414430
                                    End If
                                    ' Same ordering rule: the >= checks run upward, so 17, 18, and
                                    ' 19 or more each end with their own value.
                                    If tarikhesaben >= 19 Then
                                        mblgh = 14615040
                                    End If
                                End If
                            End If
                            If date_sodor_h >= "1402/01/01" Then
                                If date_estakhdam_h <> "" Then
                                    mblgh = 0
                                    tarikhesaben = ShamsiDateDiff(date_estakhdam_h, tarikh_old, "/")
                                    tarikhesaben = Int(tarikhesaben / 365)
                                    If tarikhesaben = 1 Then
                                        mblgh = 2100000
                                    End If
                                    If tarikhesaben = 2 Then
                                        mblgh = 4641000
                                    End If
                                    If tarikhesaben = 3 Then
                                        mblgh = 6978750
                                    End If
                                    If tarikhesaben = 4 Then
                                        mblgh = 9082650
                                    End If
                                    If tarikhesaben = 5 Then
                                        mblgh = 10776330
                                    End If
                                    If tarikhesaben = 6 Then
                                        mblgh = 12170700
                                    End If
                                    If tarikhesaben = 7 Then
                                        mblgh = 13710090
                                    End If
                                    If tarikhesaben = 8 Then
                                        mblgh = 14724300
                                    End If
                                    If tarikhesaben = 9 Then
                                        mblgh = 15880470
                                    End If
                                    If tarikhesaben >= 10 Then
                                        mblgh = 16556820
                                    End If
                                End If
                            End If

                            If date_sodor_h >= "1403/01/01" Then
                                If date_estakhdam_h <> "" Then
                                    mblgh = 0
                                    tarikhesaben = ShamsiDateDiff(date_estakhdam_h, tarikh_old, "/")
                                    tarikhesaben = Int(tarikhesaben / 365)
                                    If tarikhesaben = 1 Then
                                        mblgh = 2100000
                                    End If
                                    If tarikhesaben = 2 Then
                                        mblgh = 4662000
                                    End If
                                    If tarikhesaben = 3 Then
                                        mblgh = 7762020
                                    End If
                                    If tarikhesaben = 4 Then
                                        mblgh = 10614060
                                    End If
                                    If tarikhesaben = 5 Then
                                        mblgh = 13180860
                                    End If
                                    If tarikhesaben = 6 Then
                                        mblgh = 15247110
                                    End If
                                    If tarikhesaben = 7 Then
                                        mblgh = 16948260
                                    End If
                                    If tarikhesaben = 8 Then
                                        mblgh = 18826320
                                    End If
                                    If tarikhesaben = 9 Then
                                        mblgh = 20063640
                                    End If
                                    If tarikhesaben >= 10 Then
                                        ' With tarikhesaben at 10 the amount is 21474180. A count
                                        ' of 11 or more meets both tail checks and ends at
                                        ' 22299330.
                                        mblgh = 21474180
                                    End If
                                    If tarikhesaben >= 11 Then
                                        mblgh = 22299330
                                    End If

                                End If
                            End If

                            ' The computed amount is kept in tot_mz for later rows in the same
                            ' loop. It is assigned only here, so while other items are processed
                            ' it holds whatever this row last set, or 0.
                            tot_mz = mblgh

                        End If
                        If Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) = "حقوق مبنا" Then
                            ' This item is 30 times faced_kol. With faced_kol at 2388728, the
                            ' stored amount is 71661840.
                            mblgh = faced_kol * 30
                        End If
                        If Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) = "افزایش سنواتی" Then
                            If ghanon = False And enteghal = False Then

                            End If
                        End If
                        ' Only noe_estekhdam 1 receives this item, scaled by daraje in pairs: 1–2
                        ' at 10%, 3–4 at 20%, and 5–6 at 30% of faced_kol*30. For example, daraje
                        ' 3 with faced_kol 2388728 gives Math.Round(2388728*30*20/100) = 14332368.
                        ' Any other daraje leaves 0, and nothing is stored.
                        If Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) = "مزایای سرپرستی" Then
                            If noe_estekhdam = 1 Then
                                If daraje = 1 Or daraje = 2 Then
                                    mblgh = Math.Round(faced_kol * 30 * 10 / 100)
                                End If
                                If daraje = 3 Or daraje = 4 Then
                                    mblgh = Math.Round(faced_kol * 30 * 20 / 100)
                                End If
                                If daraje = 5 Or daraje = 6 Then
                                    mblgh = Math.Round(faced_kol * 30 * 30 / 100)
                                End If
                            End If
                        End If

                        ' This degree item is computed only once the issue date reaches this
                        ' threshold. The plain rates are 2, 4, 6 and 8 percent of faced_kol*30 by
                        ' degree name; a name matching none of the literals leaves 0.
                        If date_sodor_h >= "1399/07/01" Then
                            If Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) = "فوق العاده مدرک تحصیلی" Then
                                If tahsilat = "فوق دیپلم" Then
                                    mblgh = Math.Round(faced_kol * 30 * 2 / 100)
                                End If
                                If tahsilat = "کارشناسی" Then
                                    mblgh = Math.Round(faced_kol * 30 * 4 / 100)
                                End If
                                If tahsilat = "کارشناسی ارشد" Then
                                    mblgh = Math.Round(faced_kol * 30 * 6 / 100)
                                End If
                                If tahsilat = "دکتری یا معادل آن" Or tahsilat = "فوق دکتری یا معادل آن" And ghanon = False And enteghal = False Then
                                    mblgh = Math.Round(faced_kol * 30 * 8 / 100)
                                End If
                                ' NoeEsar is a string here, so the comparison converts it to a
                                ' number. For any positive value the plain result is discarded,
                                ' and the rate is applied instead to a larger daily base,
                                ' Vij_ehteghal, which starts at faced_kol.
                                If NoeEsar > 0 Then
                                    Dim Vij_ehteghal As Double = faced_kol
                                    mblgh = 0
                                    If noe_estekhdam = 1 Then
                                        If daraje = 1 Or daraje = 2 Then
                                            mblgh = Math.Round(faced_kol * 30 * 10 / 100)
                                        End If
                                        If daraje = 3 Or daraje = 4 Then
                                            mblgh = Math.Round(faced_kol * 30 * 20 / 100)
                                        End If
                                        If daraje = 5 Or daraje = 6 Then
                                            mblgh = Math.Round(faced_kol * 30 * 30 / 100)
                                        End If
                                    End If
                                    ' The supervisory amount computed just above, divided by 30,
                                    ' is added to the daily base. mblgh is then reused to compute
                                    ' the job amount with the same rules as the separate job item
                                    ' further down.
                                    Vij_ehteghal += mblgh / 30
                                    mblgh = 0
                                    If date_sodor_h < "1399/01/01" Then
                                        If tahsilat = "فوق دیپلم" Then
                                            mblgh = Math.Round(faced_kol * 30 * 5 / 100)
                                        End If
                                        If tahsilat = "کارشناسی" Then
                                            mblgh = Math.Round(faced_kol * 30 * 10 / 100)
                                        End If
                                        If tahsilat = "کارشناسی ارشد" Then
                                            mblgh = Math.Round(faced_kol * 30 * 15 / 100)
                                        End If
                                        If tahsilat = "دکتری یا معادل آن" Or tahsilat = "فوق دکتری یا معادل آن" And ghanon = False And enteghal = False Then
                                            mblgh = Math.Round(faced_kol * 30 * 15 / 100)
                                        End If
                                    End If
                                    If date_sodor_h >= "1399/01/01" Then
                                        If noe_estekhdam = 1 Then
                                            If daraje = 1 Or daraje = 2 Then
                                                If jamiyat > 10000 And daraje >= 5 Then
                                                    mblgh = Math.Round(faced_kol * 30 * 7 / 100)
                                                Else
                                                    mblgh = Math.Round(faced_kol * 30 * 5 / 100)
                                                End If
                                            End If
                                            If daraje = 3 Or daraje = 4 Then
                                                mblgh = Math.Round(faced_kol * 30 * 10 / 100)
                                            End If
                                            If daraje = 5 Or daraje = 6 Then
                                                mblgh = Math.Round(faced_kol * 30 * 15 / 100)
                                            End If
                                        End If

                                        ' For noe_estekhdam other than 1 the band comes from
                                        ' TedadDeh: above 0 up to 10 gives 5%, or 7% when TedadDeh
                                        ' is 1, jamiyat exceeds 10000 and daraje is 5 or more.
                                        ' Above 10 up to 20 gives 10%, above 20 up to 30 gives
                                        ' 15%, and above 30 gives 20%. TedadDeh 0 gives 0; for
                                        ' example, TedadDeh 15 gives 10% of faced_kol*30.
                                        If noe_estekhdam <> 1 Then
                                            mblgh = 0
                                            If TedadDeh <= 10 And TedadDeh > 0 Then
                                                If jamiyat > 10000 And TedadDeh = 1 And daraje >= 5 Then
                                                    mblgh = Math.Round(faced_kol * 30 * 7 / 100)
                                                Else
                                                    mblgh = Math.Round(faced_kol * 30 * 5 / 100)
                                                End If
                                            End If
                                            If TedadDeh > 10 And TedadDeh <= 20 Then
                                                mblgh = Math.Round(faced_kol * 30 * 10 / 100)
                                            End If
                                            If TedadDeh > 20 And TedadDeh <= 30 Then
                                                mblgh = Math.Round(faced_kol * 30 * 15 / 100)
                                            End If
                                            If TedadDeh > 30 Then
                                                mblgh = Math.Round(faced_kol * 30 * 20 / 100)
                                            End If
                                        End If
                                    End If
                                    Vij_ehteghal += mblgh / 30
                                    ' The final daily base is faced_kol plus one thirtieth each of
                                    ' the supervisory amount, the job amount and tot_mz. Take
                                    ' faced_kol 2388728, daraje 3, noe_estekhdam 1 and tot_mz
                                    ' 21474180: the base is 2388728 + 477745.6 + 238872.8 + 715806
                                    ' = 3821152.4. The 4% rate then gives
                                    ' Math.Round(3821152.4*30*4/100) = 4585383.
                                    Vij_ehteghal = (tot_mz / 30) + Vij_ehteghal
                                    mblgh = 0
                                    If tahsilat = "فوق دیپلم" Then
                                        mblgh = Math.Round(Vij_ehteghal * 30 * 2 / 100)
                                    End If
                                    If tahsilat = "کارشناسی" Then
                                        mblgh = Math.Round(Vij_ehteghal * 30 * 4 / 100)
                                    End If
                                    If tahsilat = "کارشناسی ارشد" Then
                                        mblgh = Math.Round(Vij_ehteghal * 30 * 6 / 100)
                                    End If
                                    If tahsilat = "دکتری یا معادل آن" Or tahsilat = "فوق دکتری یا معادل آن" And ghanon = False And enteghal = False Then
                                        mblgh = Math.Round(Vij_ehteghal * 30 * 8 / 100)
                                    End If


                                End If

                            End If
                        End If
                        '_________________________________________فوق العاده شغل 99/01/01 
                        If Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) = "فوق العاده شغل" Then
                            ' Below the threshold tested here, this item depends on the degree, at
                            ' 5, 10 or 15 percent of faced_kol*30. From that threshold on, it
                            ' depends on daraje for noe_estekhdam 1 and on TedadDeh otherwise,
                            ' using the same bands as inside the degree item.
                            If date_sodor_h < "1399/01/01" Then
                                If tahsilat = "فوق دیپلم" Then
                                    mblgh = Math.Round(faced_kol * 30 * 5 / 100)
                                End If
                                If tahsilat = "کارشناسی" Then
                                    mblgh = Math.Round(faced_kol * 30 * 10 / 100)
                                End If
                                If tahsilat = "کارشناسی ارشد" Then
                                    mblgh = Math.Round(faced_kol * 30 * 15 / 100)
                                End If
                                If tahsilat = "دکتری یا معادل آن" Or tahsilat = "فوق دکتری یا معادل آن" And ghanon = False And enteghal = False Then
                                    mblgh = Math.Round(faced_kol * 30 * 15 / 100)
                                End If
                            End If
                            If date_sodor_h >= "1399/01/01" Then
                                If noe_estekhdam = 1 Then
                                    If daraje = 1 Or daraje = 2 Then
                                        If jamiyat > 10000 And daraje >= 5 Then
                                            mblgh = Math.Round(faced_kol * 30 * 7 / 100)
                                        Else
                                            mblgh = Math.Round(faced_kol * 30 * 5 / 100)
                                        End If
                                    End If
                                    If daraje = 3 Or daraje = 4 Then
                                        mblgh = Math.Round(faced_kol * 30 * 10 / 100)
                                    End If
                                    If daraje = 5 Or daraje = 6 Then
                                        mblgh = Math.Round(faced_kol * 30 * 15 / 100)
                                    End If
                                End If

                                If noe_estekhdam <> 1 Then
                                    mblgh = 0
                                    If TedadDeh <= 10 And TedadDeh > 0 Then
                                        If jamiyat > 10000 And TedadDeh = 1 And daraje >= 5 Then
                                            mblgh = Math.Round(faced_kol * 30 * 7 / 100)
                                        Else
                                            mblgh = Math.Round(faced_kol * 30 * 5 / 100)
                                        End If
                                    End If
                                    If TedadDeh > 10 And TedadDeh <= 20 Then
                                        mblgh = Math.Round(faced_kol * 30 * 10 / 100)
                                    End If
                                    If TedadDeh > 20 And TedadDeh <= 30 Then
                                        mblgh = Math.Round(faced_kol * 30 * 15 / 100)
                                    End If
                                    If TedadDeh > 30 Then
                                        mblgh = Math.Round(faced_kol * 30 * 20 / 100)
                                    End If
                                End If

                            End If
                        End If


                        ' This item requires Sabege above 720, with ghanon and enteghal both
                        ' false. The amount is 10% of faced_kol*30 per child; for example, 2
                        ' children with faced_kol 2388728 give Math.Round(2388728*30*10*2/100) =
                        ' 14332368.
                        If Sabege > 720 And Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) = "کمک هزینه عائله مندی" And ghanon = False And enteghal = False Then
                            If ghanon = False And enteghal = False Then
                                mblgh = Math.Round(faced_kol * 30 * 10 * tedadfarzand / 100)
                            End If
                        End If
                        '___________________________________________________
                        If Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) = "حق تاهل" Then
                            ' The amount is reset to 0. It is set only when the issue date reaches
                            ' the latest threshold and tahol equals the exact literal. Without a
                            ' characteristics row, tahol keeps its initial literal and no amount
                            ' results.
                            mblgh = 0
                            If date_sodor_h >= "1403/01/01" And tahol = "متاهل" Then
                                mblgh = 5000000
                            End If
                        End If
                        If Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) = "حق ایثارگری" Then
                            ' The item qualifies when NoeEsar is 2, 4 or 5, or when it is 1 and
                            ' DarsadJanbazi1 is at least 25. Both strings pass through Val, so
                            ' non-numeric text counts as 0 and does not qualify.
                            If Val(NoeEsar) = 2 Or Val(NoeEsar) = 4 Or Val(NoeEsar) = 5 Or (Val(NoeEsar) = 1 And Val(DarsadJanbazi1) >= 25) Then
                                mblgh = Math.Round(4810320)
                            End If

                        End If
                        If Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) = "کمک هزینه مسکن" Then
                            ' This item applies only when ghanon and enteghal are both false. Each
                            ' later assignment overwrites the earlier ones, so the last date check
                            ' that holds sets the amount.
                            If ghanon = False And enteghal = False Then
                                mblgh = 4500000
                                If date_sodor_h < "1399/04/01" Then
                                    mblgh = 1000000
                                Else
                                    mblgh = 5500000
                                End If
                                mblgh = 6500000
                                If date_sodor_h >= "1402/01/01" Then
                                    mblgh = 9000000
                                End If
                                If date_sodor_h >= "1403/01/01" Then
                                    mblgh = 9000000
                                End If
                                If ghanon = True Or enteghal = True Then
                                    mblgh = 0
                                End If

                            End If
                        End If
                        If Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) = "کمک هزینه خوار وبار" Then
                            If ghanon = False And enteghal = False Then
                                ' The amount starts from a default, drops for issue dates before
                                ' the first threshold, and rises from each later threshold. The
                                ' highest threshold reached overwrites the rest.
                                mblgh = 8500000
                                If date_sodor_h < "1399/01/01" Then
                                    mblgh = 1900000
                                End If
                                If date_sodor_h >= "1402/01/01" Then
                                    mblgh = 11000000
                                End If
                                If date_sodor_h >= "1403/01/01" Then
                                    mblgh = 14000000
                                End If
                                If ghanon = True Or enteghal = True Then
                                    mblgh = 0
                                End If
                            End If
                        End If


                        If Trim(DataGridView1.Rows(i).Cells(0).Value.ToString) = "پس انداز" Then
                            If ghanon = False Then
                                mblgh = 0
                            End If
                        End If

                        ' Only a positive amount is inserted. Items whose rules give 0 keep amount
                        ' 0 and olaviat -1 in the grid and have no stored row.
                        If mblgh > 0 Then
                            ' This is the same insert as the copy path, but the amount is the
                            ' computed mblgh. The grid row is updated only after the insert
                            ' succeeds. A failure is shown to the user, and the loop continues
                            ' with the next item.
                            Dim max_code_olaviat As Integer = max_code()
                            Dim cmd As New SqlClient.SqlCommand
                            cmd.Connection = ClsFunction.setcon()
                            cmd.CommandText = "insert into p_Ev_Ahkam_Hogog(code_p,sh_hokm,name_mazaya,mablag,date_ejra,olaviat,sabt,flag,code_estekhdam,code_makhfi    " & _
                                                                         ",  code_a, code_sh, code_b, code_da, code_dy)" & _
                                                                    "values(@code_p,@sh_hokm,@name_mazaya,@mablag,@date_ejra,@olaviat,@sabt,@flag,@code_estekhdam,@code_makhfi     " & _
                                                                    ",  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                            cmd.Parameters.AddWithValue("@code_p", Trim(t1.Text))
                            cmd.Parameters.AddWithValue("@sh_hokm", sh_hokm)
                            cmd.Parameters.AddWithValue("@name_mazaya", Trim(DataGridView1.Rows.Item(i).Cells(0).Value.ToString))
                            cmd.Parameters.AddWithValue("@mablag", mblgh)
                            cmd.Parameters.AddWithValue("@date_ejra", Trim(DataGridView1.Rows.Item(i).Cells(2).Value.ToString))
                            cmd.Parameters.AddWithValue("@olaviat", max_code_olaviat)
                            cmd.Parameters.AddWithValue("@sabt", 0)
                            cmd.Parameters.AddWithValue("@flag", 0)
                            cmd.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView1.Rows.Item(i).Cells(4).Value.ToString))
                            cmd.Parameters.AddWithValue("@code_makhfi", Val(DataGridView1.Rows.Item(i).Cells(5).Value.ToString))
                            cmd.Parameters.AddWithValue("@code_a", code_a)
                            cmd.Parameters.AddWithValue("@code_sh", code_sh)
                            cmd.Parameters.AddWithValue("@code_b", code_b)
                            cmd.Parameters.AddWithValue("@code_da", code_da)
                            cmd.Parameters.AddWithValue("@code_dy", code_dy)
                            Try
                                cmd.ExecuteNonQuery()
                                DataGridView1.Rows.Item(i).Cells(3).Value = max_code_olaviat
                                DataGridView1.Rows.Item(i).Cells(1).Value = mblgh
                                DataGridView1.EndEdit()
                            Catch ex As Exception
                                Pmsgbox.ShowMessage(1, ex.Message, "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            End Try
                        End If

                    End If

                Next
            End If
        End If
        Try

            ' The total in t4 is summed from the stored rows of this ruling and person. It
            ' includes the rows inserted above but not grid edits that were never saved. isnull
            ' turns an empty set into 0, and any failure leaves t4 unchanged.
            t4.Text = Convert.ToInt64(FillTable("select isnull(sum(mablag),0) from p_Ev_Ahkam_Hogog  where " _
            & "  code_p=@code_p      and sh_hokm=@sh_hokm      and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ", "@code_p", Trim(t1.Text)).Rows(0).Item(0))
        Catch ex As Exception
        End Try
        Try
            If set_narmafzar.NoeMali = 3 Then
                ' Under NoeMali 3, for code_a "03" and any code_karbar other than 110, the amount
                ' and date columns are locked for every row. They are unlocked again only when the
                ' current row is the "حقوق پایه" item and ToolStripButton8 is enabled. Errors
                ' here, such as having no current row, are ignored, and the columns stay as
                ' already set.
                If code_a = "03" And set_data.code_karbar <> 110 Then
                    DataGridView1.Columns(1).ReadOnly = True
                    DataGridView1.Columns(2).ReadOnly = True
                    If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim <> "حقوق پایه" Then

                    Else
                        If ToolStripButton8.Enabled = True Then
                            DataGridView1.Columns(1).ReadOnly = False
                            DataGridView1.Columns(2).ReadOnly = False
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs a query and returns its rows in a new DataTable. The six ruling and unit parameters are
    ''' bound first from the form fields, then the caller's name/value pairs are added, so callers
    ''' pass only extra parameters as alternating names and values. For example, one extra pair
    ''' makes 14 items, and the loop binds pairs starting at indexes 0, 2, …, 12.
    ''' </summary>
    Private Function FillTable(ByVal sql As String, ByVal ParamArray prms() As Object) As DataTable
        Dim cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        ' Binding all six keys on every call lets each SQL text use any subset of them. Parameters
        ' the text does not mention are still added to the command.
        Dim all As New System.Collections.Generic.List(Of Object) From {"@sh_hokm", sh_hokm, "@code_a", code_a, "@code_sh", code_sh, "@code_b", code_b, "@code_da", code_da, "@code_dy", code_dy}
        all.AddRange(prms)
        ' Step 2 walks the name/value pairs. A trailing name with no value is skipped, because the
        ' loop stops at Count-2.
        For p As Integer = 0 To all.Count - 2 Step 2
            ' A Nothing value is replaced by an empty string before AddWithValue. DBNull.Value is
            ' not Nothing, so it passes through unchanged.
            cmd.Parameters.AddWithValue(CStr(all(p)), If(all(p + 1), CObj(String.Empty)))
        Next
        Dim result As New DataTable
        ' The adapter is disposed after Fill. If the connection returned by setcon is closed, Fill
        ' opens it for the query and closes it again.
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(result)
        End Using
        Return result
    End Function

End Class
