' Refills the decree-characteristics form from the database, limited to the current organizational
' scope (set_data.code_a, code_sh, code_b, code_da and code_dy). When F_Frm_Ev_Ahkam.new_hokm is
' not set, it loads the decree whose number is sh_hokm. Otherwise it copies the person's latest
' decree (highest olaviat) as a template and proposes the next decree number. It then sets the
' date_estakhdam flag from the person's decree history, and finally overwrites the employment date
' and prior-service fields with the person's latest stored decree. Service years, months and days
' are computed from the employment date up to now whenever the stored values are all zero.
Imports DevComponents.DotNetBar
Imports System.Array
Imports CrystalDecisions.CrystalReports.Engine
Imports DevComponents.Editors
Imports DevComponents.AdvTree
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop


Partial Public Class F_Frm_Ev_Ahkam_Moshakhasat
    Inherits Form

    ''' <summary>
    ''' Besides the controls, this writes the id_sazman, olaviat and date_estakhdam fields. It reads
    ''' sh_hokm, t1.Text and the current row of F_Frm_Ev_Ahkam.DataGridView1, whose third cell holds
    ''' the person code used by every query after the two mode branches. Those queries need that
    ''' grid to have a current row.
    ''' </summary>
    Private Sub reset()
        Dim dts_nobat As DataTable = New DataTable
        If Not My.Forms.F_Frm_Ev_Ahkam.new_hokm = True Then
            ' Edit mode selects the decree by its number inside the current scope, with single
            ' quotes in the number doubled. Only the first returned row is used.
            dts_nobat = objDbfunctions.FunQry("SELECT name_hokm,sh_hokm,code_estakhdam,noe_khadmat,name_post,code_mahal_khadmat,code_shogle,code_markaz_hazine,date_estakhdam,date_sodor,date_ejra,date_atabar,sharh,flag,sabt,code_post,name_vahed,olaviat,NoeKar,Sabege,Shagel,SabegeDehtar,Shagelkh,NoeEsar,DarsadJanbazi,sanavatsal,sanavatmah,sanavatroz,Tabage,ChEstekhdamDaem,TedadDeh,Troz  FROM p_Ev_Ahkam_Moshakhasat_show where sh_hokm =N'" & Replace(sh_hokm, "'", "''") & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
            If dts_nobat.Rows.Count > 0 Then
                ' Columns read by position must match the SELECT list order (index 15 is
                ' code_post, 16 is name_vahed, 17 is olaviat), so inserting a column in the middle
                ' of the list shifts every later index.
                tt1.Text = Trim(dts_nobat.Rows(0).Item(0).ToString)
                t5.Text = Trim(dts_nobat.Rows(0).Item(1).ToString)
                ' The Tag keeps the loaded decree number. A blank Tag later selects the new-decree
                ' form of the end-of-service query.
                t5.Tag = Trim(dts_nobat.Rows(0).Item(1).ToString)
                ' Val turns an empty or null column into 0, so numeric fields never show blank
                ' text.
                tt2.Text = Val(dts_nobat.Rows(0).Item(2).ToString)
                c1.Text = Trim(dts_nobat.Rows(0).Item(3).ToString)
                t8.Text = Trim(dts_nobat.Rows(0).Item(16).ToString)
                t11.Text = Trim(dts_nobat.Rows(0).Item(5).ToString)
                tt3.Text = Trim(dts_nobat.Rows(0).Item(6).ToString)
                ' Stored codes are used directly as list indexes, so the item order of c2, c3, cc1
                ' and cc2 must match the stored values. A value outside the list raises an
                ' exception when assigned to SelectedIndex.
                c2.SelectedIndex = Val(dts_nobat.Rows(0).Item(7).ToString)
                tt5.Text = Trim(dts_nobat.Rows(0).Item(8).ToString)
                tt6.Text = Trim(dts_nobat.Rows(0).Item(9).ToString)
                tt7.Text = Trim(dts_nobat.Rows(0).Item(10).ToString)
                tt8.Text = Trim(dts_nobat.Rows(0).Item(11).ToString)
                t22.Text = Trim(dts_nobat.Rows(0).Item(12).ToString)
                ' code_post is kept in id_sazman and looked up in the organizational post view
                ' below to build the text shown in t10.
                id_sazman = Val(dts_nobat.Rows(0).Item(15).ToString)


                tdeh.Text = Val(dts_nobat.Rows(0).Item("TedadDeh").ToString)
                c3.SelectedIndex = Val(dts_nobat.Rows(0).Item("Tabage").ToString)

                Dim dts_code_poste As DataTable = New DataTable
                ' Builds a label of post name, unit name and post code in parentheses. t10 is
                ' cleared when no post has that id, for example when id_sazman is 0 because
                ' code_post was empty.
                dts_code_poste = objDbfunctions.FunQry(" SELECT id,name_post + ' واحد ' + name_vahed +'(' + code + ')' as name_post ,parentId,sath,name_vahed FROM p_poste_sazemani_show       where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and Id='" & id_sazman & "' ", DataType.DataTable)
                If dts_code_poste.Rows.Count > 0 Then
                    t10.Text = Trim(dts_code_poste.Rows(0).Item(1).ToString)

                Else
                    t10.Text = ""
                End If

                ' olaviat keeps the loaded decree's ordering value. The end-of-service check
                ' further down uses it to look only at decrees ordered before this one.
                olaviat = Val(dts_nobat.Rows(0).Item(17).ToString)
                cc1.SelectedIndex = Val(dts_nobat.Rows(0).Item("NoeKar").ToString)
                tt4.Text = Val(dts_nobat.Rows(0).Item("Sabege").ToString)
                tt10.Text = Val(dts_nobat.Rows(0).Item("SabegeDehtar").ToString)
                CheckBox1.Checked = dts_nobat.Rows(0).Item("Shagel")
                CheckBox2.Checked = dts_nobat.Rows(0).Item("Shagelkh")
                cc2.SelectedIndex = Val(dts_nobat.Rows(0).Item("NoeEsar").ToString)
                tt15.Text = Val(dts_nobat.Rows(0).Item("DarsadJanbazi").ToString)
                tsals.Text = Val(dts_nobat.Rows(0).Item("sanavatsal").ToString)
                tmahs.Text = Val(dts_nobat.Rows(0).Item("sanavatmah").ToString)
                Dim ch As Boolean = False
                ' When the permanent-employment flag was never stored, it is inferred from cc2:
                ' any selection past the first item counts as checked, and an empty or first
                ' selection leaves it unchecked.
                If IsDBNull(dts_nobat.Rows(0).Item("ChEstekhdamDaem")) Then
                    If cc2.SelectedIndex > 0 Then ch = True
                Else
                    ch = dts_nobat.Rows(0).Item("ChEstekhdamDaem")
                End If
                ChEstekhdamDaem.Checked = ch
                Troz.Text = Val(dts_nobat.Rows(0).Item("Troz").ToString)
                trozs.Text = Val(dts_nobat.Rows(0).Item("sanavatroz").ToString)
                ' Service duration is derived only when all three stored parts are zero, so a
                ' stored duration is never replaced by the computed one.
                If Val(tsals.Text) = 0 And Val(tmahs.Text) = 0 And Val(trozs.Text) = 0 Then
                    '___________________________   
                    Dim dt_est, result_end As Date
                    ' tt5 holds a Shamsi date text, which is converted to a Gregorian Date before
                    ' being compared with Now.
                    dt_est = shamsi_to_miliadi.tabdil(tt5.Text)
                    Dim neg As Boolean = False
                    result_end = Now
                    Dim year, mont, day As Integer
                    year = 0 : mont = 0 : day = 0
                    ' Steps back whole years first, then whole months, then single days, so each
                    ' unit takes as much as it can before the smaller one. Example: employment
                    ' 2020-03-15 and now 2024-05-10 give 4 years (back to 2020-05-10), 1 month (to
                    ' 2020-04-10) and 26 days. An employment date later than now leaves all three
                    ' at zero.
                    While result_end.AddYears(-1) >= dt_est
                        result_end = result_end.AddYears(-1)
                        year = year + 1
                    End While
                    ' AddMonths clamps to the last day of a shorter month, so stepping back from a
                    ' 31st can land on an earlier day number and change the day count that
                    ' follows.
                    While result_end.AddMonths(-1) >= dt_est
                        result_end = result_end.AddMonths(-1)
                        mont = mont + 1
                    End While
                    While result_end.AddDays(-1) >= dt_est
                        result_end = result_end.AddDays(-1)
                        day = day + 1
                    End While
                    If neg = True Then
                        year = -year
                        mont = -mont
                        day = -day
                    End If
                    '___________________________
                    tsals.Text = year
                    tmahs.Text = mont
                    trozs.Text = day
                End If
            Else
                ' With no matching decree, both values are zeroed so the later queries do not use
                ' values left from an earlier load.
                id_sazman = 0
                olaviat = 0
            End If
        Else
            ' New-decree mode loads the person's most recent decree (highest olaviat for the
            ' person code in t1) as a template. This SELECT lacks olaviat and a few flags, yet
            ' code_post and name_vahed still sit at indexes 15 and 16, and the decree name and
            ' number are not copied.
            dts_nobat = objDbfunctions.FunQry("SELECT name_hokm,sh_hokm,code_estakhdam,noe_khadmat,name_post,code_mahal_khadmat,code_shogle,code_markaz_hazine,date_estakhdam,date_sodor,date_ejra,date_atabar,sharh,flag,sabt,code_post,name_vahed,NoeKar,Sabege,SabegeDehtar ,NoeEsar,DarsadJanbazi,sanavatsal,sanavatmah,sanavatroz,Tabage,ChEstekhdamDaem,TedadDeh,Troz  FROM p_Ev_Ahkam_Moshakhasat_show where code_p =N'" & Replace(Trim(t1.Text), "'", "''") & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and olaviat=(SELECT max(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show where code_p =N'" & Replace(Trim(t1.Text), "'", "''") & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  )", DataType.DataTable)
            If dts_nobat.Rows.Count > 0 Then
                ' The same fields as in edit mode are filled, except the decree title, the issue
                ' and execution dates and the Shagel check boxes, which keep their current values.
                tt2.Text = Val(dts_nobat.Rows(0).Item(2).ToString)
                c1.Text = Trim(dts_nobat.Rows(0).Item(3).ToString)
                t8.Text = Trim(dts_nobat.Rows(0).Item(16).ToString)
                t11.Text = Trim(dts_nobat.Rows(0).Item(5).ToString)
                tt3.Text = Trim(dts_nobat.Rows(0).Item(6).ToString)
                c2.SelectedIndex = Val(dts_nobat.Rows(0).Item(7).ToString)
                tt5.Text = Trim(dts_nobat.Rows(0).Item(8).ToString)
                tdeh.Text = Val(dts_nobat.Rows(0).Item("TedadDeh").ToString)
                t22.Text = Trim(dts_nobat.Rows(0).Item(12).ToString)
                id_sazman = Val(dts_nobat.Rows(0).Item(15).ToString)
                c3.SelectedIndex = Val(dts_nobat.Rows(0).Item("Tabage").ToString)
                Dim dts_code_poste As DataTable = New DataTable
                dts_code_poste = objDbfunctions.FunQry(" SELECT id,name_post + ' واحد ' + name_vahed +'(' + code + ')' as name_post ,parentId,sath,name_vahed FROM p_poste_sazemani_show       where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and Id='" & id_sazman & "' ", DataType.DataTable)
                If dts_code_poste.Rows.Count > 0 Then
                    t10.Text = Trim(dts_code_poste.Rows(0).Item(1).ToString)

                Else
                    t10.Text = ""
                End If
                cc1.SelectedIndex = Val(dts_nobat.Rows(0).Item("NoeKar").ToString)
                tt4.Text = Val(dts_nobat.Rows(0).Item("Sabege").ToString)
                tt10.Text = Val(dts_nobat.Rows(0).Item("SabegeDehtar").ToString)

                cc2.SelectedIndex = Val(dts_nobat.Rows(0).Item("NoeEsar").ToString)
                tt15.Text = Val(dts_nobat.Rows(0).Item("DarsadJanbazi").ToString)
                tsals.Text = Val(dts_nobat.Rows(0).Item("sanavatsal").ToString)
                tmahs.Text = Val(dts_nobat.Rows(0).Item("sanavatmah").ToString)
                Dim ch As Boolean = False
                If IsDBNull(dts_nobat.Rows(0).Item("ChEstekhdamDaem")) Then
                    If cc2.SelectedIndex > 0 Then ch = True
                Else
                    ch = dts_nobat.Rows(0).Item("ChEstekhdamDaem")
                End If
                ChEstekhdamDaem.Checked = ch
                trozs.Text = Val(dts_nobat.Rows(0).Item("sanavatroz").ToString)
                Troz.Text = Val(dts_nobat.Rows(0).Item("Troz").ToString)
                If Val(tsals.Text) = 0 And Val(tmahs.Text) = 0 And Val(trozs.Text) = 0 Then
                    '___________________________   
                    Dim dt_est, result_end As Date
                    dt_est = shamsi_to_miliadi.tabdil(tt5.Text)
                    Dim neg As Boolean = False
                    result_end = Now
                    Dim year, mont, day As Integer
                    year = 0 : mont = 0 : day = 0
                    While result_end.AddYears(-1) >= dt_est
                        result_end = result_end.AddYears(-1)
                        year = year + 1
                    End While
                    While result_end.AddMonths(-1) >= dt_est
                        result_end = result_end.AddMonths(-1)
                        mont = mont + 1
                    End While
                    While result_end.AddDays(-1) >= dt_est
                        result_end = result_end.AddDays(-1)
                        day = day + 1
                    End While
                    If neg = True Then
                        year = -year
                        mont = -mont
                        day = -day
                    End If
                    '___________________________
                    tsals.Text = year
                    tmahs.Text = mont
                    trozs.Text = day
                End If
                ' A decree not yet saved has no ordering value, so olaviat is zero here.
                olaviat = 0
            End If
            ' Proposes the next decree number as the largest sh_hokm in the whole scope, for all
            ' persons, plus one. The CAST makes the ordering numeric: numbers 9 and 10 give 11,
            ' whereas a text sort would put 9 first. An empty scope starts at 1.
            dts_nobat = objDbfunctions.FunQry("SELECT sh_hokm FROM p_Ev_Ahkam_Moshakhasat      where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ORDER BY CAST(sh_hokm AS numeric(20, 0)) DESC ", DataType.DataTable)
            If dts_nobat.Rows.Count > 0 Then

                t5.Text = Val(dts_nobat.Rows(0).Item(0).ToString) + 1
            Else
                t5.Text = 1
            End If
        End If

        ' Picks which decree to test for the end-of-service status. With a blank Tag (a new
        ' decree) it is the person's latest decree. Otherwise it is the latest decree whose
        ' olaviat is below that of the loaded one.
        If Trim(t5.Tag) = "" Then
            dts_nobat = objDbfunctions.FunQry(" SELECT date_estakhdam FROM p_Ev_Ahkam_Moshakhasat_show where vaziat=N'پایان خدمت' AND  code_p=N'" & Replace(Trim(My.Forms.F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   AND olaviat IN (SELECT MAX(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show  where   code_p=N'" & Replace(Trim(My.Forms.F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )", DataType.DataTable)
        Else

            ' The inner MAX is restricted to lower olaviat values, so the outer row matches only
            ' when the decree right before the loaded one carries the end-of-service status.
            dts_nobat = objDbfunctions.FunQry(" SELECT date_estakhdam FROM p_Ev_Ahkam_Moshakhasat_show where vaziat=N'پایان خدمت' AND  code_p=N'" & Replace(Trim(My.Forms.F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   AND olaviat IN (SELECT MAX(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show  where   code_p=N'" & Replace(Trim(My.Forms.F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and olaviat<'" & olaviat & "' )", DataType.DataTable)

        End If
        ' date_estakhdam becomes 1 when the tested decree ended service. Otherwise it depends on
        ' how many decrees the person has.
        If dts_nobat.Rows.Count > 0 Then
            date_estakhdam = 1
        Else

            dts_nobat = objDbfunctions.FunQry(" SELECT date_estakhdam FROM p_Ev_Ahkam_Moshakhasat_show where code_p=N'" & Replace(Trim(My.Forms.F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
            ' With fewer than two decrees, editing gives 1 and a new decree gives 0, and two or
            ' more decrees always give 0. Example: editing a person's only decree yields 1, while
            ' adding a second decree for that person yields 0.
            If dts_nobat.Rows.Count < 2 Then
                If Not My.Forms.F_Frm_Ev_Ahkam.new_hokm = True Then
                    date_estakhdam = 1
                Else
                    date_estakhdam = 0
                End If
            Else
                date_estakhdam = 0
            End If
        End If


        ' The person's latest decree in the base table supplies the employment date and
        ' prior-service values, overwriting what either branch loaded above, even in edit mode.
        dts_nobat = objDbfunctions.FunQry("SELECT date_estakhdam,Sabege,SabegeDehtar,TedadDeh,Troz FROM p_Ev_Ahkam_Moshakhasat  where code_p=N'" & Replace(Trim(My.Forms.F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   AND olaviat IN (SELECT MAX(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show  where   code_p=N'" & Replace(Trim(My.Forms.F_Frm_Ev_Ahkam.DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )", DataType.DataTable)
        If dts_nobat.Rows.Count > 0 Then
            tt5.Text = Trim(dts_nobat.Rows(0).Item(0).ToString)
            tt4.Text = Val(dts_nobat.Rows(0).Item(1).ToString)
            tt10.Text = Val(dts_nobat.Rows(0).Item("SabegeDehtar").ToString)
            ' The span is recomputed only if the service fields are still all zero, this time from
            ' the employment date just read into tt5.
            If Val(tsals.Text) = 0 And Val(tmahs.Text) = 0 And Val(trozs.Text) = 0 Then
                '___________________________   
                Dim dt_est, result_end As Date
                dt_est = shamsi_to_miliadi.tabdil(tt5.Text)
                Dim neg As Boolean = False
                result_end = Now
                Dim year, mont, day As Integer
                year = 0 : mont = 0 : day = 0
                While result_end.AddYears(-1) >= dt_est
                    result_end = result_end.AddYears(-1)
                    year = year + 1
                End While
                While result_end.AddMonths(-1) >= dt_est
                    result_end = result_end.AddMonths(-1)
                    mont = mont + 1
                End While
                While result_end.AddDays(-1) >= dt_est
                    result_end = result_end.AddDays(-1)
                    day = day + 1
                End While
                If neg = True Then
                    year = -year
                    mont = -mont
                    day = -day
                End If
                '___________________________
                tsals.Text = year
                tmahs.Text = mont
                trozs.Text = day
            End If
        End If
        ' A person with no decree at all in the base table also gets date_estakhdam = 1,
        ' overriding the value chosen above.
        If dts_nobat.Rows.Count = 0 Then
            date_estakhdam = 1

        End If

    End Sub

End Class
