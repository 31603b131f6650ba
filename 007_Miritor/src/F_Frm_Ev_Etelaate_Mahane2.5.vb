' Fills this form's monthly-entry grid for one person code (t1), year (t3) and month (c1 index
' plus one), and saves newly derived entries to p_Ev_Etelaate_Mahane. load_data walks every grid
' row after the first and every column from index 13. Where a value is already stored for that
' row, column and organisation codes, it is shown as is. Otherwise the value is derived from the
' holiday calendar, the working-hours calendar and the highest-priority active decree, and a
' matching row is queued in dt_p_hoghogi. Rows with no entry in p_M_Mohasebe_Hogog also get their
' advance-payment column refreshed and written at once, and the queued rows go to the server in
' one SqlBulkCopy at the end.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits Form

    ''' <summary>
    ''' Reads t1, t3, c1, CheckBox2, set_data, set_narmafzar and the grid's fixed cells, so those
    ''' must be filled before it is called. Grid cells 3 to 7 carry code_a, code_sh, code_b, code_da
    ''' and code_dy, cell 9 carries code_p, cell 11 is overwritten with a flag, and cell 12 with the
    ''' first calendar day value.
    ''' </summary>
    Sub load_data()
        ' The column check keeps reads of cells up to index 12 from running on a grid that was
        ' never laid out. With exactly one row the row loop below starts past it, so nothing is
        ' computed and nothing is written.
        If DataGridView1.Rows.Count > 0 And DataGridView1.Columns.Count > 3 Then
            Dim dt_p_hoghogi, dt_tatilat As DataTable
            Dim dt_kar As DataTable
            Dim dt_hoghogh_eZafe_kar_mah_ghabl, dt_hoghogh_eZafe_kar_hale_hazer As DataTable
            dt_p_hoghogi = New DataTable
            dt_kar = New DataTable
            dt_hoghogh_eZafe_kar_hale_hazer = New DataTable
            ' The '-1000' filter serves to give dt_p_hoghogi the column layout of the target
            ' table. Every Rows.Add below passes 23 values in exactly this order: code_estakhdam
            ' through flag, then sal_moaser, mah_moaser, magdar_aslahi and the five organisation
            ' codes. The ninth value, grid cell 1, therefore lands in sh_hokm.
            dt_p_hoghogi = objDbfunctions.FunQry("SELECT        code_estakhdam, sal_jari, mah_jari, code_p, noe, name, magdar, moavage, sh_hokm, code_makhfi, sal_ejra, mah_ejra, olaviat, sabt, flag, sal_moaser, mah_moaser, magdar_aslahi, code_a, code_sh, code_b,  code_da, code_dy FROM        p_Ev_Etelaate_Mahane  where code_estakhdam='-1000' ", ClsFunction.DataType.DataTable)
            ' mablagh is declared outside the loops, so on the overtime path it keeps its value
            ' from one cell to the next until it is assigned again.
            Dim mablagh, mablagh_joze, manfi, ezafe_kar_ID, tedad_barg, hogogh_bastoon, hogogh_parastar, mablagh_garzI, arzeshKar, arzesheKar_tatilat, sum_jari, hogogh_korsal, hogogh_code As Double
            dt_hoghogh_eZafe_kar_mah_ghabl = New DataTable
            ' Loads every value already stored for this person and period. noe is cut to its first
            ' character so that it can be compared with the first character of a grid column's
            ' Name in the per-cell filter.
            dt_hoghogh_eZafe_kar_mah_ghabl = objDbfunctions.FunQry(" SELECT magdar,moavage,code_p,substring(noe,1,1) as noe ,name,code_a,code_sh,code_b,code_da,code_dy,MohasebeMoavage  from p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & "   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  ", ClsFunction.DataType.DataTable)
            If dt_hoghogh_eZafe_kar_mah_ghabl.Rows.Count > 0 Then
                ' The MohasebeMoavage flag is taken from the first stored row only. When nothing
                ' is stored yet, CheckBox1 keeps whatever state it had.
                CheckBox1.Checked = dt_hoghogh_eZafe_kar_mah_ghabl.Rows(0)("MohasebeMoavage")
            End If
            ' Rows here mark a person and organisation code set that already has a computed result
            ' for the period. They are used after each grid row to set cell 11 and to decide
            ' whether advance payments are reloaded.
            dt_hoghogh_eZafe_kar_hale_hazer = objDbfunctions.FunQry("select code_p,code_a,code_sh,code_b,code_da,code_dy from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & "   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  ", ClsFunction.DataType.DataTable)

            '---------------------------------------------------------------------------------------
            dt_tatilat = New DataTable
            ' Selects the calendar row (rooz, tatilat) for this person, organisation codes and
            ' month, restricted to financial years whose shoro and payan fall within the text
            ' dates year/01/01 to year/12/30. Column 0 feeds grid cell 12, and column 1 feeds the
            ' holiday column.
            dt_tatilat = FillTable("SELECT rooz,tatilat from p_tagvim_datagrid where code_estekhdam = '" & Val(t1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and mah ='" & Val(c1.SelectedIndex + 1).ToString & "'   and salmali in (select code from p_sal_mali where  shoro>=@p0 and  payan<=@p1 )   ", Trim(t3.Text) & "/01/01", Trim(t3.Text) & "/12/30")
            ' Only month 12 of year 1399, when calendar rows exist, takes this path. The delete
            ' must come before the re-read so that everything below sees the table without the
            ' rooz 29 rows.
            If dt_tatilat.Rows.Count > 0 And Val(c1.SelectedIndex + 1) = 12 And Val(t3.Text) = 1399 Then

                ' FillTable runs the delete through a data adapter. The returned empty table is
                ' discarded.
                FillTable("delete from p_tagvim_datagrid where rooz=29 and  code_estekhdam = '" & Val(t1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and mah ='" & Val(c1.SelectedIndex + 1).ToString & "'   and salmali in (select code from p_sal_mali where  shoro>=@p0 and  payan<=@p1 )   ", Trim(t3.Text) & "/01/01", Trim(t3.Text) & "/12/30")
                dt_tatilat = FillTable("SELECT rooz,tatilat from p_tagvim_datagrid where code_estekhdam = '" & Val(t1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and mah ='" & Val(c1.SelectedIndex + 1).ToString & "'   and salmali in (select code from p_sal_mali where  shoro>=@p0 and  payan<=@p1 )   ", Trim(t3.Text) & "/01/01", Trim(t3.Text) & "/12/30")
            End If
            '---------------------------------------------------------------------------------------
            Dim cmd As SqlCommand
            Dim dt_saat As DataTable
            ' This default of 7.33 is used as the monthly hours divisor when no calendar row
            ' exists for the period.
            Dim kol_saat_kari As Decimal = 733 / 100
            dt_saat = New DataTable
            ' Reads the same calendar rows, this time for their hour and minute columns.
            dt_saat = FillTable(" SELECT saat,dagige from p_tagvim_datagrid   where code_estekhdam = '" & Val(t1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and mah ='" & Val(c1.SelectedIndex + 1).ToString & "'   and salmali in (select code from p_sal_mali where  shoro>=@p0 and  payan<=@p1 )   ", Trim(t3.Text) & "/01/01", Trim(t3.Text) & "/12/30")
            ' Hours plus minutes over 60, rounded to two places. For example, saat 7 and dagige 20
            ' give 7 + 0.333 = 7.33. This divisor scales the normal-work formulas below.
            If dt_saat.Rows.Count > 0 Then kol_saat_kari = Math.Round(Val(dt_saat.Rows(0)(0).ToString) + Val(dt_saat.Rows(0)(1).ToString) / 60, 2)
            ' Row 0 is never processed. Each later row is handled completely, first its columns
            ' and then its advance payments, before the next row starts.
            For x As Integer = 1 To DataGridView1.Rows.Count - 1
                Try
                    ' When dt_tatilat is empty, indexing Rows(0) throws and the empty Catch leaves
                    ' cell 12 as it was. The overtime formulas below multiply this cell.
                    DataGridView1.Rows(x).Cells(12).Value = Val(dt_tatilat.Rows(0)(0).ToString)
                Catch s As Exception
                End Try


                ' Each pass handles one value column. The column's Tag holds the entry name
                ' compared with stored rows, and its Name is saved as noe. Cells y-1 and y-2 are
                ' read as inputs, so the computed columns depend on the two columns to their left.
                For y As Integer = 13 To DataGridView1.Columns.Count - 1

                    ' The Try covers a single cell. Any exception, such as an empty dt_tatilat or
                    ' dt_hokm, leaves that cell as already set and moves on to the next column of
                    ' the same row.
                    Try
                        Dim dt_hokm As New DataTable

                        ' The decree lookup returns NoeKar, Shagel and Troz for decrees of the
                        ' N'حقوق' kind. Its parameters are p0 and p1, the year/month/31 text; p2,
                        ' year/month/01; p3 to p7, cells 3 to 7; and p8, cell 9. A decree
                        ' qualifies when it is executed and issued by the month's end and is still
                        ' valid at the month's start, or has an empty or null date_atabar. ORDER
                        ' BY olaviat DESC makes Rows(0) the highest-priority match. The result
                        ' depends only on the row.
                        dt_hokm = FillTable(" select NoeKar,Shagel,Troz from p_Ev_Ahkam_Moshakhasat   where     name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق')  and    code_estakhdam='" & Val(t1.Text) & "'  and  date_ejra<=@p0  and date_sodor <=@p1 and (  date_atabar >=@p2 or date_atabar='' or date_atabar is null )     and  code_a=@p3  and  code_sh=@p4 and   code_b=@p5 and  code_da=@p6 and  code_dy=@p7    and code_p=@p8     and  code_a=@p3  and  code_sh=@p4 and   code_b=@p5 and  code_da=@p6 and  code_dy=@p7  ORDER BY olaviat DESC  ",
                                            t3.Text & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1)) & "/31",
                                            t3.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1).ToString) & "/31",
                                            t3.Text.Trim & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Val(c1.SelectedIndex + 1)) & "/01",
                                            Trim(DataGridView1.Rows(x).Cells(3).Value.ToString),
                                            Trim(DataGridView1.Rows(x).Cells(4).Value.ToString),
                                            Trim(DataGridView1.Rows(x).Cells(5).Value.ToString),
                                            Trim(DataGridView1.Rows(x).Cells(6).Value.ToString),
                                            Trim(DataGridView1.Rows(x).Cells(7).Value.ToString),
                                            Trim(DataGridView1.Rows(x).Cells(9).Value.ToString))

                        ' Matches on code_p, the first character of noe, name and all five
                        ' organisation codes. A single quote inside any of these values would
                        ' break the filter expression.
                        dt_hoghogh_eZafe_kar_mah_ghabl.DefaultView.RowFilter = "  code_p='" & Trim(DataGridView1.Rows(x).Cells(9).Value.ToString) & "' and substring(noe,1,1)  ='" & Trim(Mid(DataGridView1.Columns(y).Name.ToString, 1, 1)) & "' and  name='" & Trim(DataGridView1.Columns(y).Tag) & "'  and  code_a='" & Trim(DataGridView1.Rows(x).Cells(3).Value.ToString) & "'  and  code_sh='" & Trim(DataGridView1.Rows(x).Cells(4).Value.ToString) & "' and   code_b='" & Trim(DataGridView1.Rows(x).Cells(5).Value.ToString) & "' and  code_da='" & Trim(DataGridView1.Rows(x).Cells(6).Value.ToString) & "' and  code_dy='" & Trim(DataGridView1.Rows(x).Cells(7).Value.ToString) & "' "

                        ' A stored value wins. The cell shows magdar, and no row is queued, so
                        ' already saved entries are never bulk-copied a second time.
                        If dt_hoghogh_eZafe_kar_mah_ghabl.DefaultView.Count > 0 Then
                            DataGridView1.Rows(x).Cells(y).Value = Val(dt_hoghogh_eZafe_kar_mah_ghabl.DefaultView.Item(0)(0).ToString)
                        Else
                            ' Holiday column. When cell 0's Tag is "0", the cell and magdar are 0,
                            ' while moavage and magdar_aslahi get cell y-2 minus cell y-1.
                            If Trim(DataGridView1.Columns(y).Tag) = "تعطیلات _ روز" Then
                                If DataGridView1.Rows(x).Cells(0).Tag = "0" Then

                                    DataGridView1.Rows(x).Cells(y).Value = 0


                                    '--------------------------------------------------------------------------------------
                                    dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), 0, Val(DataGridView1.Rows(x).Cells(y - 2).Value) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, Val(DataGridView1.Rows(x).Cells(y - 2).Value) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))
                                Else
                                    '----------------------------------------------------------------------------------
                                    If set_narmafzar.NoeMali = 3 Then
                                        ' Only under NoeMali 3 with a decree do the decree fields
                                        ' matter here. When no decree is found, or NoeMali is not
                                        ' 3, the calendar's tatilat value is used for both the
                                        ' cell and magdar.
                                        If dt_hokm.Rows.Count > 0 Then
                                            ' A non-zero NoeKar, or person code 4, zeroes the
                                            ' holiday entry. The row is still queued, with magdar,
                                            ' moavage and magdar_aslahi all 0.
                                            If Val(dt_hokm.Rows(0)(0).ToString) > 0 Or Val(t1.Text) = 4 Then
                                                DataGridView1.Rows(x).Cells(y).Value = 0
                                                dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), 0, 0, Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))

                                            Else
                                                'برای کارکنان سازمان
                                                If dt_hokm.Rows(0)(1) = True And set_data.code_a <> 19 Then ' اگر شاغل بود 
                                                    DataGridView1.Rows(x).Cells(y).Value = 0
                                                    dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), 0, Val(dt_tatilat.Rows(0)(1).ToString), Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))

                                                Else
                                                    ' Otherwise the calendar's tatilat value goes to the
                                                    ' cell, magdar, moavage and magdar_aslahi alike.
                                                    DataGridView1.Rows(x).Cells(y).Value = Val(dt_tatilat.Rows(0)(1).ToString)
                                                    dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), Val(dt_tatilat.Rows(0)(1).ToString), Val(dt_tatilat.Rows(0)(1).ToString), Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, Val(dt_tatilat.Rows(0)(1).ToString), Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))

                                                End If

                                            End If
                                        Else
                                            'بقیه
                                            DataGridView1.Rows(x).Cells(y).Value = Val(dt_tatilat.Rows(0)(1).ToString)
                                            dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), Val(dt_tatilat.Rows(0)(1).ToString), Val(dt_tatilat.Rows(0)(1).ToString), Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, Val(dt_tatilat.Rows(0)(1).ToString), Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))
                                        End If
                                    Else
                                        'بقیه
                                        DataGridView1.Rows(x).Cells(y).Value = Val(dt_tatilat.Rows(0)(1).ToString)
                                        dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), Val(dt_tatilat.Rows(0)(1).ToString), Val(dt_tatilat.Rows(0)(1).ToString), Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, Val(dt_tatilat.Rows(0)(1).ToString), Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))
                                    End If
                                    '---------------------------------------------------------------------
                                End If
                            Else
                                ' Normal-work column. Every branch below derives its value from
                                ' cell y-2, scaled or not, minus cell y-1.
                                If Trim(DataGridView1.Columns(y).Tag) = "کارکرد عادی _ روز" Then
                                    If DataGridView1.Rows(x).Cells(0).Tag = "0" Then

                                        ' A row whose cell 0 Tag is "0" shows 0 and stores magdar
                                        ' 0. The plain difference of cells y-2 and y-1 is kept in
                                        ' moavage and magdar_aslahi.
                                        DataGridView1.Rows(x).Cells(y).Value = 0
                                        dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), 0, Val(DataGridView1.Rows(x).Cells(y - 2).Value) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, Val(DataGridView1.Rows(x).Cells(y - 2).Value) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))

                                    Else
                                        '----------------------------------------------------------------------------
                                        Dim mohasebe_shod As Boolean = False
                                        ' mohasebe_shod records whether a decree-based value was
                                        ' produced. Any path that leaves it False, such as NoeMali
                                        ' not 3, no decree, or NoeKar 0, falls through to the
                                        ' plain difference below.
                                        If set_narmafzar.NoeMali = 3 Then
                                            If dt_hokm.Rows.Count > 0 Then
                                                If (dt_hokm.Rows(0)(1) = True And set_data.code_a <> 19) Then 'اگر شاغل بود 
                                                    ' Shagel true with code_a other than 19 clears both
                                                    ' this cell and the one to its left, and queues
                                                    ' zeros.
                                                    DataGridView1.Rows(x).Cells(y - 1).Value = 0
                                                    DataGridView1.Rows(x).Cells(y).Value = 0
                                                    dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), 0, 0, Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))
                                                    mohasebe_shod = True

                                                Else
                                                    ' Per-NoeKar factor for the formula below. Codes 1
                                                    ' to 11 map to the fixed values listed, and 13 takes
                                                    ' Troz from the decree. Codes 12, 0 and any unlisted
                                                    ' code keep 7.33.
                                                    Dim tedad_barg_mah_ghabl As Double = 7.33
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 1 Then tedad_barg_mah_ghabl = 4
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 2 Then tedad_barg_mah_ghabl = 3.5
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 3 Then tedad_barg_mah_ghabl = 3
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 4 Then tedad_barg_mah_ghabl = 2.5
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 5 Then tedad_barg_mah_ghabl = 2
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 6 Then tedad_barg_mah_ghabl = 1.5
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 7 Then tedad_barg_mah_ghabl = 1
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 8 Then tedad_barg_mah_ghabl = 0.5
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 9 Then tedad_barg_mah_ghabl = 3.66
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 10 Then tedad_barg_mah_ghabl = 1.16
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 11 Then tedad_barg_mah_ghabl = 1.66
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 13 Then tedad_barg_mah_ghabl = Val(dt_hokm.Rows(0)(2).ToString)

                                                    ' A NoeKar of 0 skips the decree formula, and the
                                                    ' plain difference is used instead.
                                                    If Val(dt_hokm.Rows(0)(0).ToString) <> 0 Then
                                                        ' Cell y-1 is cleared before the formulas read it,
                                                        ' so the "- cell y-1" term in each of them always
                                                        ' subtracts 0.
                                                        DataGridView1.Rows(x).Cells(y - 1).Value = 0
                                                        ' NoeKar 12 uses Troz directly as the value when
                                                        ' CheckBox2 is unchecked.
                                                        If Val(dt_hokm.Rows(0)(0).ToString) = 12 Then
                                                            If Not CheckBox2.Checked Then
                                                                DataGridView1.Rows(x).Cells(y).Value = Val(dt_hokm.Rows(0)(2).ToString)
                                                                dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), Val(dt_hokm.Rows(0)(2).ToString), Val(dt_hokm.Rows(0)(2).ToString), Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, Val(dt_hokm.Rows(0)(2).ToString), Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))
                                                            Else
                                                                ' With CheckBox2 checked, NoeKar 12 instead goes
                                                                ' through the formula with the default factor 7.33.
                                                                ' For example, cell y-2 of 22 and a divisor of 7.33
                                                                ' give 7.33 × 22 / 7.33 = 22.
                                                                DataGridView1.Rows(x).Cells(y).Value = Math.Round(tedad_barg_mah_ghabl * Val(DataGridView1.Rows(x).Cells(y - 2).Value) / kol_saat_kari, 0) - Val(DataGridView1.Rows(x).Cells(y - 1).Value)
                                                                ' magdar gets the value rounded to a whole number,
                                                                ' while moavage and magdar_aslahi get the
                                                                ' two-decimal value.
                                                                dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), Math.Round(tedad_barg_mah_ghabl * Val(DataGridView1.Rows(x).Cells(y - 2).Value) / kol_saat_kari, 0) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Math.Round(tedad_barg_mah_ghabl * Val(DataGridView1.Rows(x).Cells(y - 2).Value) / kol_saat_kari, 2) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, Math.Round(tedad_barg_mah_ghabl * Val(DataGridView1.Rows(x).Cells(y - 2).Value) / kol_saat_kari, 2) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))
                                                            End If

                                                        Else
                                                            ' For every other non-zero NoeKar, the value is the
                                                            ' factor times cell y-2 over the monthly hours. For
                                                            ' example, NoeKar 2 with cell y-2 of 22 and a
                                                            ' divisor of 7.33 gives 3.5 × 22 / 7.33 = 10.5048,
                                                            ' stored as 10.5 when CheckBox2 is unchecked.
                                                            If Not CheckBox2.Checked Then
                                                                DataGridView1.Rows(x).Cells(y).Value = Math.Round(tedad_barg_mah_ghabl * Val(DataGridView1.Rows(x).Cells(y - 2).Value) / kol_saat_kari, 2) - Val(DataGridView1.Rows(x).Cells(y - 1).Value)
                                                                dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), Math.Round(tedad_barg_mah_ghabl * Val(DataGridView1.Rows(x).Cells(y - 2).Value) / kol_saat_kari, 2) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Math.Round(tedad_barg_mah_ghabl * Val(DataGridView1.Rows(x).Cells(y - 2).Value) / kol_saat_kari, 2) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, Math.Round(tedad_barg_mah_ghabl * Val(DataGridView1.Rows(x).Cells(y - 2).Value) / kol_saat_kari, 2) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))
                                                            Else
                                                                ' With CheckBox2 checked, the same 10.5048 is shown
                                                                ' and stored in magdar as 11, while moavage and
                                                                ' magdar_aslahi keep 10.5.
                                                                DataGridView1.Rows(x).Cells(y).Value = Math.Round(tedad_barg_mah_ghabl * Val(DataGridView1.Rows(x).Cells(y - 2).Value) / kol_saat_kari, 0) - Val(DataGridView1.Rows(x).Cells(y - 1).Value)
                                                                dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), Math.Round(tedad_barg_mah_ghabl * Val(DataGridView1.Rows(x).Cells(y - 2).Value) / kol_saat_kari, 0) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Math.Round(tedad_barg_mah_ghabl * Val(DataGridView1.Rows(x).Cells(y - 2).Value) / kol_saat_kari, 2) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, Math.Round(tedad_barg_mah_ghabl * Val(DataGridView1.Rows(x).Cells(y - 2).Value) / kol_saat_kari, 2) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))
                                                            End If

                                                        End If
                                                        mohasebe_shod = True

                                                    End If
                                                End If
                                            End If
                                        End If
                                        If Not mohasebe_shod Then
                                            If Not CheckBox2.Checked Then
                                                ' The fallback is cell y-2 minus cell y-1. For
                                                ' example, 30 and 4 give 26 for the cell, magdar,
                                                ' moavage and magdar_aslahi.
                                                DataGridView1.Rows(x).Cells(y).Value = Val(DataGridView1.Rows(x).Cells(y - 2).Value) - Val(DataGridView1.Rows(x).Cells(y - 1).Value)
                                                dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), Val(DataGridView1.Rows(x).Cells(y - 2).Value) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Val(DataGridView1.Rows(x).Cells(y - 2).Value) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, Val(DataGridView1.Rows(x).Cells(y - 2).Value) - Val(DataGridView1.Rows(x).Cells(y - 1).Value), Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))

                                            Else
                                                ' With CheckBox2 checked, the difference is rounded
                                                ' to a whole number by Math.Round, which rounds
                                                ' midpoints to even, so 2.5 becomes 2.
                                                DataGridView1.Rows(x).Cells(y).Value = Math.Round(Val(DataGridView1.Rows(x).Cells(y - 2).Value) - Val(DataGridView1.Rows(x).Cells(y - 1).Value))
                                                dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), Math.Round(Val(DataGridView1.Rows(x).Cells(y - 2).Value) - Val(DataGridView1.Rows(x).Cells(y - 1).Value)), Math.Round(Val(DataGridView1.Rows(x).Cells(y - 2).Value) - Val(DataGridView1.Rows(x).Cells(y - 1).Value)), Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, Math.Round(Val(DataGridView1.Rows(x).Cells(y - 2).Value) - Val(DataGridView1.Rows(x).Cells(y - 1).Value)), Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))
                                            End If
                                        End If
                                    End If
                                Else

                                    If Trim(DataGridView1.Columns(y).Tag) = "کارکرد اضافه کاری _ ساعت" Then
                                        ' The cell is cleared first, so every path that returns
                                        ' early or throws leaves the overtime cell at 0. Rows
                                        ' whose cell 0 Tag is "0" queue nothing for this column.
                                        DataGridView1.Rows(x).Cells(y).Value = 0
                                        If DataGridView1.Rows(x).Cells(0).Tag = "0" Then
                                        Else
                                            ' Because And evaluates all operands, dt_hokm.Rows(0)
                                            ' is read here before any count check. When no decree
                                            ' row exists, the exception ends this cell at the 0
                                            ' set above. Outside NoeMali 3, a non-true Shagel, or
                                            ' code_a 19, nothing is queued.
                                            If set_narmafzar.NoeMali = 3 And dt_hokm.Rows(0)(1) = True And set_data.code_a <> 19 Then
                                                If dt_hokm.Rows.Count > 0 Then
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 0 Then
                                                        If Not CheckBox2.Checked Then
                                                            ' NoeKar 0 takes cell 12, the calendar's first day
                                                            ' value, times 7.33. For example, 25 gives 183.25,
                                                            ' rounded to 183.
                                                            mablagh = Math.Round(Val(DataGridView1.Rows(x).Cells(12).Value) * 7.33, 0)
                                                        Else
                                                            mablagh = Math.Round(Val(DataGridView1.Rows(x).Cells(12).Value) * 7.33, 0)
                                                        End If
                                                    End If
                                                    ''تعداد برگ هر ساعت اضافه کار برای حالت های مختلف
                                                    tedad_barg = 7.33
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 1 Then tedad_barg = 4
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 2 Then tedad_barg = 3.5
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 3 Then tedad_barg = 3
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 4 Then tedad_barg = 2.5
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 5 Then tedad_barg = 2
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 6 Then tedad_barg = 1.5
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 7 Then tedad_barg = 1
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 8 Then tedad_barg = 0.5
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 9 Then tedad_barg = 3.66
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 10 Then tedad_barg = 1.16
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 11 Then tedad_barg = 1.66
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 13 Then tedad_barg = Val(dt_hokm.Rows(0)(2).ToString)
                                                    If Val(dt_hokm.Rows(0)(0).ToString) = 12 Then tedad_barg = Math.Round(Val(dt_hokm.Rows(0)(2).ToString) * 7.33 / 30, 2)


                                                    'محاسبه کارکرد اضافه کاری _ ساعت
                                                    If Val(dt_hokm.Rows(0)(0).ToString) <> 0 Then
                                                        ' NoeKar 12 ignores cell 12 and uses Troz × 7.33
                                                        ' instead. For example, Troz 10 gives 73.3, rounded
                                                        ' to 73.
                                                        If Val(dt_hokm.Rows(0)(0).ToString) = 12 Then
                                                            If Not CheckBox2.Checked Then mablagh = Math.Round(Val(dt_hokm.Rows(0)(2).ToString) * 7.33, 0) Else mablagh = Math.Round(Val(dt_hokm.Rows(0)(2).ToString) * 7.33, 0)
                                                        Else
                                                            ' Other non-zero codes multiply cell 12 by the
                                                            ' factor. For example, cell 12 of 26 with NoeKar 9
                                                            ' gives 26 × 3.66 = 95.16, rounded to 95.
                                                            If Not CheckBox2.Checked Then mablagh = Math.Round(Val(DataGridView1.Rows(x).Cells(12).Value) * tedad_barg, 0) Else mablagh = Math.Round(Val(DataGridView1.Rows(x).Cells(12).Value) * tedad_barg, 0)
                                                        End If
                                                    End If
                                                    ' Only person codes 1 and 3 are capped. For example,
                                                    ' NoeKar 0 with cell 12 of 26 gives 191, which
                                                    ' becomes 120 for them and stays 191 for others.
                                                    If mablagh > 120 And (Val(t1.Text) = 1 Or Val(t1.Text) = 3) Then
                                                        mablagh = 120
                                                    End If
                                                    DataGridView1.Rows(x).Cells(y).Value = mablagh
                                                    ' The same capped amount is queued as magdar,
                                                    ' moavage and magdar_aslahi.
                                                    dt_p_hoghogi.Rows.Add(Val(t1.Text), Val(t3.Text), Val(c1.SelectedIndex) + 1, Trim(DataGridView1.Rows(x).Cells(9).Value.ToString), DataGridView1.Columns(y).Name.ToString, Trim(DataGridView1.Columns(y).Tag), mablagh, mablagh, Trim(DataGridView1.Rows(x).Cells(1).Value.ToString), 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, 0, 0, 0, Val(t3.Text), Val(c1.SelectedIndex) + 1, mablagh, Trim(DataGridView1.Rows(x).Cells(3).Value.ToString), Trim(DataGridView1.Rows(x).Cells(4).Value.ToString), Trim(DataGridView1.Rows(x).Cells(5).Value.ToString), Trim(DataGridView1.Rows(x).Cells(6).Value.ToString), Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))
                                                End If
                                            End If

                                        End If
                                    Else
                                        ' Any other column with no stored value shows 0 and queues
                                        ' nothing.
                                        DataGridView1.Rows(x).Cells(y).Value = 0
                                    End If
                                End If
                            End If
                        End If
                    Catch s As Exception

                    End Try
                Next
                Dim dt_naghs As DataTable
                ' Decides cell 11 for this row from the computed-results rows loaded before the
                ' loop.
                dt_hoghogh_eZafe_kar_hale_hazer.DefaultView.RowFilter = "  code_p='" & Trim(DataGridView1.Rows(x).Cells(9).Value.ToString) & "'  and  code_a='" & Trim(DataGridView1.Rows(x).Cells(3).Value.ToString) & "'  and  code_sh='" & Trim(DataGridView1.Rows(x).Cells(4).Value.ToString) & "' and   code_b='" & Trim(DataGridView1.Rows(x).Cells(5).Value.ToString) & "' and  code_da='" & Trim(DataGridView1.Rows(x).Cells(6).Value.ToString) & "' and  code_dy='" & Trim(DataGridView1.Rows(x).Cells(7).Value.ToString) & "'  "
                If dt_hoghogh_eZafe_kar_hale_hazer.DefaultView.Count > 0 Then
                    DataGridView1.Rows(x).Cells(11).Value = True
                Else
                    DataGridView1.Rows(x).Cells(11).Value = False
                End If
                'بازیابی علی الحساب های قبلی
                Try
                    ' Advance payments are reloaded only for rows without a computed result, and
                    ' the Try covers the whole column loop. An exception, such as a null
                    ' CurrentCell, skips the remaining columns of this row only.
                    If DataGridView1.Rows(x).Cells(11).Value = False Then
                        For y As Integer = 13 To DataGridView1.Columns.Count - 1
                            ' Both totals are reset per column, so a column with no payments
                            ' leaves its cell untouched rather than carrying the previous sum.
                            hogogh_korsal = 0
                            sum_jari = 0
                            If Trim(DataGridView1.Columns(y).Tag) = "علی الحساب" Then
                                ' Sums the positive mabalg_joze amounts for this code_p, the
                                ' form's organisation codes and the period. HAVING sum<>0 makes
                                ' the result empty when there is nothing to restore, so the block
                                ' below is skipped.
                                dt_naghs = FillTable("select sum(mabalg_joze) from p_As_Pardakht_alalhasab where mabalg_joze >0 and code_p=@p0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and ((sal='" & Val(t3.Text) & "' and  mah ='" & Val(c1.SelectedIndex + 1).ToString & "') ) having sum(mabalg_joze)<>0 ", Trim(DataGridView1.Rows(x).Cells(9).Value.ToString))
                                If dt_naghs.Rows.Count > 0 Then

                                    hogogh_korsal = Val(dt_naghs.Rows(0)(0).ToString)
                                    sum_jari = Val(dt_naghs.Rows(0)(0).ToString)

                                    ' The grid cell shows the sum even when the save below fails.
                                    DataGridView1.Rows(x).Cells(y).Value = sum_jari
                                    ' The update and "select @@ROWCOUNT" run as one batch, and
                                    ' FillTable returns the count as Rows(0)(0). A count of 0
                                    ' means no stored row for this name and period yet, so a new
                                    ' one is inserted.
                                    If Val(FillTable(" update   p_Ev_Etelaate_Mahane set  magdar='" & sum_jari & "'  where name=N'علی الحساب' and code_p=@p0 and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari='" & Val(t3.Text) & "' and  mah_jari ='" & Val(c1.SelectedIndex + 1).ToString & "'; select @@ROWCOUNT", Trim(DataGridView1.Rows(x).Cells(9).Value.ToString)).Rows(0)(0).ToString) = 0 Then
                                    cmd = New SqlCommand
                                    cmd.Connection = ClsFunction.setcon()
                                    ' This insert is executed at once, unlike the queued rows. A
                                    ' row written here is therefore found by the update on the
                                    ' next load instead of being inserted again.
                                    cmd.CommandText = "insert into p_Ev_Etelaate_Mahane (code_estakhdam, sal_jari, mah_jari, code_p, olaviat, sh_hokm, noe, name, code_makhfi, magdar, moavage,sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy) values(@code_estakhdam, @sal_jari, @mah_jari, @code_p, @olaviat, @sh_hokm, @noe, @name, @code_makhfi, @magdar, @moavage,@sabt,@flag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                                    cmd.Parameters.AddWithValue("@code_estakhdam", Val(t1.Text))
                                    cmd.Parameters.AddWithValue("@sal_jari", Val(t3.Text))
                                    cmd.Parameters.AddWithValue("@mah_jari", Val(c1.SelectedIndex) + 1)
                                    cmd.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(x).Cells(9).Value.ToString))
                                    cmd.Parameters.AddWithValue("@noe", DataGridView1.Columns(y).Name.ToString)
                                    cmd.Parameters.AddWithValue("@name", Trim(DataGridView1.Columns(y).Tag))
                                    cmd.Parameters.AddWithValue("@sabt", 0)
                                    cmd.Parameters.AddWithValue("@flag", 0)
                                    cmd.Parameters.AddWithValue("@code_a", Trim(DataGridView1.Rows(x).Cells(3).Value.ToString))
                                    cmd.Parameters.AddWithValue("@code_sh", Trim(DataGridView1.Rows(x).Cells(4).Value.ToString))
                                    cmd.Parameters.AddWithValue("@code_b", Trim(DataGridView1.Rows(x).Cells(5).Value.ToString))
                                    cmd.Parameters.AddWithValue("@code_da", Trim(DataGridView1.Rows(x).Cells(6).Value.ToString))
                                    cmd.Parameters.AddWithValue("@code_dy", Trim(DataGridView1.Rows(x).Cells(7).Value.ToString))
                                    cmd.Parameters.AddWithValue("@magdar", sum_jari)
                                    ' moavage takes the numeric value of cell 0, not the sum.
                                    cmd.Parameters.AddWithValue("@moavage", Val(DataGridView1.Rows(x).Cells(0).Value.ToString))
                                    ' olaviat depends on the grid's current cell. When it sits
                                    ' right of column 11, the column's ToolTipText is used;
                                    ' otherwise row cell 1 is used.
                                    If Me.DataGridView1.CurrentCell.ColumnIndex > 11 Then
                                        cmd.Parameters.AddWithValue("@olaviat", DataGridView1.Columns(y).ToolTipText.ToString.Trim)
                                    Else
                                        cmd.Parameters.AddWithValue("@olaviat", Val(DataGridView1.Rows(x).Cells(1).Value.ToString))
                                    End If
                                    cmd.Parameters.AddWithValue("@sh_hokm", Val(DataGridView1.Rows(x).Cells(2).Value.ToString))
                                    ' The same ToolTipText that may feed olaviat is stored as
                                    ' code_makhfi.
                                    cmd.Parameters.AddWithValue("@code_makhfi", Trim(DataGridView1.Columns(y).ToolTipText))
                                    Try
                                        cmd.ExecuteNonQuery()
                                    Catch exp As Exception
                                        ' A failed insert is reported and the loop carries on with
                                        ' the next column.
                                        Pmsgbox.ShowMessage(1, exp.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    End Try
                                    End If
                                End If
                            End If
                        Next
                    End If
                Catch s As Exception
                End Try
            Next

            ' Nothing is sent when every cell was either already stored or took a path that queues
            ' nothing.
            If dt_p_hoghogi.Rows.Count > 0 Then
                ' SqlBulkCopy maps columns by ordinal when no ColumnMappings are set. The column
                ' order of the template select must therefore match the table's physical column
                ' order. The connection used here is Fensaro.set_data.con rather than a new one
                ' from ClsFunction.setcon.
                Using bk1 As New SqlBulkCopy(Fensaro.set_data.con)
                    ' The 600-second timeout and batches of 1000 rows apply to the whole write. A
                    ' failure is shown to the user, and the method simply ends.
                    bk1.BulkCopyTimeout = 600
                    bk1.DestinationTableName = "p_Ev_Etelaate_Mahane"
                    bk1.BatchSize = 1000
                    Try
                        bk1.WriteToServer(dt_p_hoghogi)
                    Catch exp1 As Exception
                        Pmsgbox.ShowMessage(1, exp1.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End Try
                End Using
            End If

        End If
    End Sub

    Private Function FillTable(sql As String, ParamArray values() As Object) As DataTable
        Dim cmd As New SqlCommand(sql, ClsFunction.setcon())
        For i As Integer = 0 To values.Length - 1
            ' AddWithValue infers each parameter's type from the value passed, so dates built as
            ' strings are sent and compared as text.
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Dim dt As New DataTable
        Using da As New SqlDataAdapter(cmd)
            ' Fill opens a closed connection for the query and closes it again afterwards.
            da.Fill(dt)
        End Using
        Return dt
    End Function

End Class
