' Builds the column layout of DataGridView1 for one period (sal, mah) and one code_estakhdam, and
' prepares date strings and flags that other members read later. frm_lode_aval first loads the
' governing order rows into dt_HM and dt_HKT, may clear TestHogogPaye by comparing a stored amount
' against a threshold chosen by whole years, and derives the period's first and last day strings.
' It then rebuilds the grid from nothing, adding fixed columns plus one column per row returned by
' the mazaya_motabar, kosorat_motabar and taahodat stored procedures and the loan queries, in that
' order. A hidden row 0 carries each column's value, taken from the source row's first field or
' set to zero, and the running counter i keeps Rows(0).Cells(i) on the column just added. Which
' issue-period parameters are used depends on which of F_Frm_Ev_Etelaate_Mahane_Fardi2,
' F_Frm_Ev_Etelaate_Mahane2 and G_Frm_M_gozaresh_Hogog01a are visible, and on Me.Visible.
Imports fensaro
Imports Miritor.DateFunctions
Imports Miritor.ModFunction
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports Janus.Windows.GridEX
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry point that resets and rebuilds all state for one period. sal and mah are strings, for
    ''' example "1402" and "5", and code_p is the single code used when this form is hidden. The
    ''' method writes shared fields (dt_HM, dt_HKT, date_shoro, date_payan, NameMazaya,
    ''' column_karkard_moaser, salGabli and others) that later code depends on, so it must run
    ''' before anything that reads them.
    ''' </summary>
    Public Sub frm_lode_aval(ByVal sal_in As String, ByVal mah_in As String, ByVal code_estakhdam_in As Integer, Optional ByVal code_p As String = "")
        ' The flag is reset to True on every call, so only the check further down can turn it off
        ' for this period.
        TestHogogPaye = True
        code_estakhdam = code_estakhdam_in
        mah = mah_in
        sal = sal_in
        ' code_p has its single quotes doubled once here, before it is placed inside every N'...'
        ' literal below, including the code_girande filter used when the form is hidden.
        code_p = Replace(code_p, "'", "''")

        ' Both branches run the same query and differ only in which form supplies the issue year
        ' (t3) and issue month (c1.SelectedIndex + 1, so index 0 becomes month 1). Orders qualify
        ' when date_ejra is on or before day 31 of the requested month, date_sodor is on or before
        ' day 31 of the issue month, and date_atabar is empty, null, or on or after day 1 of the
        ' issue month. These are string comparisons, so they depend on zero-padded yyyy/mm/dd
        ' values.
        If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True Then
            ' ORDER BY olaviat DESC puts the highest-olaviat order in Rows(0), which is the only
            ' row the threshold check below reads.
            dt_HM = objDbfunctions.FunQry(" select sh_hokm,NoeKar,date_ejra,Shagel,Troz,date_estakhdam,date_sodor,code_estakhdam " & _
                                          " from p_Ev_Ahkam_Moshakhasat  " & _
                                          " where    name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق') " & _
                                          "  and  date_ejra<='" & Replace(sal.ToString.Trim, "'", "''") & "/" & set_mah(Val(mah)) & "/31'  and date_sodor <='" & Replace(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3.Text.Trim, "'", "''") & "/" & set_mah(Val(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1.SelectedIndex + 1)) & "/31' and ( " & _
                                          " date_atabar >='" & Replace(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3.Text.Trim, "'", "''") & "/" & set_mah(Val(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1.SelectedIndex + 1)) & "/01' or date_atabar='' or date_atabar is null )   " & _
                                          " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and code_p=N'" & code_p & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY olaviat DESC  ", ClsFunction.DataType.DataTable)
        Else
            ' The issue period comes from F_Frm_Ev_Etelaate_Mahane2 whenever the single-person
            ' form is not visible, even if this form was opened from the report.
            dt_HM = objDbfunctions.FunQry(" select sh_hokm,NoeKar,date_ejra,Shagel,Troz,date_estakhdam,date_sodor,code_estakhdam " & _
                                          " from p_Ev_Ahkam_Moshakhasat  " & _
                                          " where    name_hokm in( select anvan from p_Ev_Anvae_Hokm where noe=N'حقوق')  " & _
                                          "  and  date_ejra<='" & Replace(sal.ToString.Trim, "'", "''") & "/" & set_mah(Val(mah)) & "/31'  and date_sodor <='" & Replace(F_Frm_Ev_Etelaate_Mahane2.t3.Text.Trim, "'", "''") & "/" & set_mah(Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1)) & "/31' and ( " & _
                                          " date_atabar >='" & Replace(F_Frm_Ev_Etelaate_Mahane2.t3.Text.Trim, "'", "''") & "/" & set_mah(Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1)) & "/01' or date_atabar='' or date_atabar is null )   " & _
                                          " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and code_p=N'" & code_p & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY olaviat DESC  ", ClsFunction.DataType.DataTable)
        End If

        ' dt_HKT uses the same three date bounds as dt_HM but against date_atbar. In the Else
        ' branch all three bounds are built from sal and mah, not from F_Frm_Ev_Etelaate_Mahane2's
        ' fields.
        If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True Then
            dt_HKT = objDbfunctions.FunQry(" select shomare" & _
                                          " from p_Ev_Hokm_Kosor_moshakhasat  " & _
                                          " where   date_ejra<='" & Replace(sal.ToString.Trim, "'", "''") & "/" & set_mah(Val(mah)) & "/31' " & _
                                          " and date_sodor <='" & Replace(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3.Text.Trim, "'", "''") & "/" & set_mah(Val(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1.SelectedIndex + 1)) & "/31' " & _
                                          " and ( " & _
                                          " date_atbar ='' or date_atbar is null or date_atbar>='" & Replace(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3.Text.Trim(), "'", "''") & "/" & set_mah(Val(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1.SelectedIndex + 1)) & "/01') " & _
                                          "   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and code_p=N'" & code_p & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY olaviat DESC  ", ClsFunction.DataType.DataTable)
        Else
            dt_HKT = objDbfunctions.FunQry(" select shomare" & _
                                          " from p_Ev_Hokm_Kosor_moshakhasat  " & _
                                          " where     date_ejra<='" & Replace(sal.ToString.Trim, "'", "''") & "/" & set_mah(Val(mah)) & "/31' " & _
                                          " and date_sodor <='" & Replace(sal.ToString.Trim, "'", "''") & "/" & set_mah(Val(mah)) & "/31' " & _
                                          " and ( " & _
                                          " date_atbar ='' or date_atbar is null or date_atbar>='" & Replace(sal.ToString.Trim(), "'", "''") & "/" & set_mah(Val(mah)) & "/01') " & _
                                          " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and code_p=N'" & code_p & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ORDER BY olaviat DESC  ", ClsFunction.DataType.DataTable)
        End If
        ' The threshold check runs only when NoeMali is 3, sal equals 1401 after VB's
        ' string-to-number comparison, and at least one order row exists. In every other case
        ' TestHogogPaye stays True.
        If set_narmafzar.NoeMali = 3 And sal = 1401 And dt_HM.Rows.Count > 0 Then
            Dim AMLAG_pnehE As Double = 0
            ' This is a lexical string comparison on the top order's date_sodor. It works only
            ' because dates are fixed-width, so "1400/12/29" sorts before "1401/01/01".
            If dt_HM.Rows(0)("date_sodor").ToString.Trim >= "1401/01/01" Then
                AMLAG_pnehE = 0

                ' The difference between date_estakhdam and date_ejra is divided by 365 and
                ' truncated by Int into whole years. For example, 800 gives Int(2.19) = 2, which
                ' selects 4032000.
                Dim saldata As Long = F_Frm_Ev_Ahkam_Hogog.ShamsiDateDiff(dt_HM.Rows(0)("date_estakhdam").ToString.Trim, dt_HM.Rows(0)("date_ejra").ToString.Trim, "/")
                saldata = Int(saldata / 365)
                ' The lookup is a chain of independent If statements rather than ElseIf. For 17
                ' and above, the later >= tests overwrite earlier ones: 17 gives 14186940, 18
                ' gives 14414430, and 19 or more gives 14615040. A result of 0 leaves the
                ' threshold at 0.
                If saldata = 1 Then AMLAG_pnehE = 2100000
                If saldata = 2 Then AMLAG_pnehE = 4032000
                If saldata = 3 Then AMLAG_pnehE = 5770800
                If saldata = 4 Then AMLAG_pnehE = 7170510
                If saldata = 5 Then AMLAG_pnehE = 8322870
                If saldata = 6 Then AMLAG_pnehE = 9595140
                If saldata = 7 Then AMLAG_pnehE = 10433280
                If saldata = 8 Then AMLAG_pnehE = 11388870
                If saldata = 9 Then AMLAG_pnehE = 11947740
                If saldata = 10 Then AMLAG_pnehE = 12323370
                If saldata = 11 Then AMLAG_pnehE = 12667770
                If saldata = 12 Then AMLAG_pnehE = 12962520
                If saldata = 13 Then AMLAG_pnehE = 13274910
                If saldata = 14 Then AMLAG_pnehE = 13484010
                If saldata = 15 Then AMLAG_pnehE = 13703430
                If saldata = 16 Then AMLAG_pnehE = 13933620
                If saldata >= 17 Then AMLAG_pnehE = 14186940
                If saldata >= 18 Then AMLAG_pnehE = 14414430
                If saldata >= 19 Then AMLAG_pnehE = 14615040
                Dim DT_pA As New DataTable


                ' Reads the stored amount for the top order (matched by sh_hokm) where name_mazaya
                ' equals the literal in the query. Only the first returned row is compared.
                DT_pA = objDbfunctions.FunQry(" select mablag from  p_Ev_Ahkam_Hogog" & _
                                                  " where name_mazaya=N'حقوق پایه'   and sh_hokm='" & dt_HM.Rows(0)("sh_hokm").ToString.Trim & "'" & _
                                                  "   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and code_p=N'" & code_p & "'    ", ClsFunction.DataType.DataTable)
                If DT_pA.Rows.Count > 0 Then

                    ' Val parses the leading numeric part of the text. If the amount is above the
                    ' threshold, for example 5000000 against 4032000 for two years, the flag
                    ' becomes False. Equal amounts and an empty result keep it True.
                    If Val(DT_pA.Rows(0)(0).ToString) > AMLAG_pnehE Then TestHogogPaye = False
                End If
            End If
        End If

        If sal = salGabli And mah = mahGabl And code_estakhdamGabli = code_estakhdam And salGabli <> "" Then

        End If
        ' The period is recorded before mah is padded below, so mahGabl keeps the caller's form,
        ' for example "5" rather than "05".
        salGabli = sal
        mahGabl = mah
        code_estakhdamGabli = code_estakhdam
        ' Pads single-digit months so the date strings below stay fixed-width. "5" becomes "05",
        ' and "11" is left unchanged.
        If Val(mah) < 10 Then mah = "0" & mah

        ' The _m variants route the month through DateFunction.set_mah, while the plain ones use
        ' the padded mah directly. Both pairs share the same year and day parts.
        date_shoro = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/01")
        date_shoro_m = Trim(Trim(sal) & "/" & DateFunction.set_mah(mah.ToString) & "/01")
        ' The last-day rule is: months 1 to 6 end on 31, month 12 ends on 29, and months 7 to 11
        ' end on 30. For example, sal 1402 and mah "08" give date_shoro "1402/08/01" and
        ' date_payan "1402/08/30".
        If Val(mah) < 7 Then
            date_payan = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/31")
        ElseIf Val(mah) = 12 Then
            date_payan = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/29")
        Else
            date_payan = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/30")
        End If
        If Val(mah) < 7 Then
            date_payan_m = Trim(Trim(sal) & "/" & DateFunction.set_mah(mah.ToString) & "/31")
        ElseIf Val(mah) = 12 Then
            date_payan_m = Trim(Trim(sal) & "/" & DateFunction.set_mah(mah.ToString) & "/29")
        Else
            date_payan_m = Trim(Trim(sal) & "/" & DateFunction.set_mah(mah.ToString) & "/30")
        End If

        ' Rows and columns are cleared in separate Try blocks, so a failure in one still lets the
        ' other run. Any exception is swallowed.
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns.Clear()
        Catch ex As Exception

        End Try
        ' When this form is visible and the report's DataGridView2 has no rows, the method stops
        ' here and leaves the grid empty. All date fields and dt_HM are already set at this point.
        If G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows.Count < 1 And Me.Visible = True Then Exit Sub
        Dim i As Integer = 0
        DataGridView1.Columns.Add("Column0", "کد پرسنل")
        ' Row 0 is a single hidden row that holds one value per column. The visible data rows are
        ' added elsewhere.
        Try
            DataGridView1.Rows.Clear()

            DataGridView1.Rows.Add("0")
            DataGridView1.Rows(0).Visible = False
        Catch ex As Exception

        End Try
        ' The counter i always equals the index of the column just added, so Rows(0).Cells(i)
        ' addresses it. Each Add must be followed by i += 1 to keep this alignment.
        DataGridView1.Rows(0).Cells(i).Value = 0

        i += 1

        DataGridView1.Columns.Add("Column1", "نام و نام خانوادگی")
        DataGridView1.Rows(0).Cells(i).Value = 0

        i += 1

        ' Freezing Column1 also freezes every column to its left, so Column0 and Column1 stay in
        ' place during horizontal scrolling.
        DataGridView1.Columns("Column1").Frozen = True
        DataGridView1.Columns("Column0").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(0).Width = 70
        DataGridView1.Columns(1).Width = 100
        DataGridView1.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.Columns("Column1").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("Column0").SortMode = DataGridViewColumnSortMode.NotSortable

        '-----_______-------sakht gerooh moshakhasat __-----------------------

        Dim DtgerohMoshakhsat As New DataTable
        ' When this form is visible, the columns come from the p_av_moarefi_vam-style definition
        ' table p_av_moarefi_mazaya ordered by olaviat. When it is hidden, they come from the
        ' mazaya_motabar_Ev_Etelaate_Mahane stored procedure for this code_estakhdam.
        If Me.Visible = True Then
            Dim Dt_mazaya_moarefi_shode As New DataTable
            '--------------------------------kar karkard moaser ----------------------------
            DataGridView1.Columns.Add("M" & i, "کارکرد موثر")
            ' MaxInputLength limits typed input to 10 characters per cell.
            CType(DataGridView1.Columns("M" & i), DataGridViewTextBoxColumn).MaxInputLength = 10
            DataGridView1.Columns("M" & i).DefaultCellStyle.Format = "N2"
            DataGridView1.Columns("M" & i).SortMode = DataGridViewColumnSortMode.NotSortable
            i += 1
            ' The query excludes the same literal name that was just used for the first M column,
            ' so that name cannot appear twice.
            Dt_mazaya_moarefi_shode = objDbfunctions.FunQry("select * from p_av_moarefi_mazaya where name_mazaya<>N'کارکرد موثر'  " & _
                " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   order by olaviat  ", ClsFunction.DataType.DataTable)
            ' NameMazaya is rebuilt as a comma-separated list of N'...' literals in olaviat order.
            ' For example, names A and B give "N'A',N'B'". It stays empty when no definitions
            ' exist or when this branch is skipped.
            NameMazaya = ""
            If Dt_mazaya_moarefi_shode.Rows.Count > 0 Then
                Dim radif_mazaya As Integer = 0
                While radif_mazaya <= Dt_mazaya_moarefi_shode.Rows.Count - 1
                    If NameMazaya = "" Then
                        NameMazaya = "N'" & Trim(Dt_mazaya_moarefi_shode.Rows(radif_mazaya)("name_mazaya").ToString) & "'"
                    Else
                        NameMazaya = NameMazaya & ",N'" & Trim(Dt_mazaya_moarefi_shode.Rows(radif_mazaya)("name_mazaya").ToString) & "'"
                    End If
                    ' Column names are "M" plus the current i, so every column stays unique even
                    ' when two definitions share the same header text.
                    DataGridView1.Columns.Add("M" & i, Trim(Dt_mazaya_moarefi_shode.Rows(radif_mazaya)("name_mazaya").ToString))
                    CType(DataGridView1.Columns("M" & i), DataGridViewTextBoxColumn).MaxInputLength = 10
                    DataGridView1.Columns("M" & i).DefaultCellStyle.Format = "N0"
                    DataGridView1.Columns("M" & i).SortMode = DataGridViewColumnSortMode.NotSortable

                    i += 1
                    radif_mazaya += 1
                End While
            End If
        Else
            Dim dt_mah As New DataTable
            Dim da_mah As New SqlDataAdapter("mazaya_motabar_Ev_Etelaate_Mahane", set_data.con)
            da_mah.SelectCommand.CommandType = CommandType.StoredProcedure
            ' @sal_rooz and @mah_rooz are always passed. @sale_sodor and @mahe_sodor come from
            ' whichever branch below matches the visible forms. When mohasebe_moavage is True,
            ' they take the single form's t3 and c1 values. Otherwise they repeat sal and mah.
            da_mah.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(sal))
            da_mah.SelectCommand.Parameters.AddWithValue("@mah_rooz", Val(mah))
            If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True And G_Frm_M_gozaresh_Hogog01a.Visible = False Then
                If mohasebe_moavage = True Then
                    da_mah.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3.Text))
                    da_mah.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Trim(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1.SelectedIndex + 1))
                Else
                    da_mah.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(sal))
                    da_mah.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Val(mah))
                End If
            End If
            If F_Frm_Ev_Etelaate_Mahane2.Visible = True And G_Frm_M_gozaresh_Hogog01a.Visible = False Then
                If mohasebe_moavage = True Then
                    da_mah.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(F_Frm_Ev_Etelaate_Mahane2.t3.Text))
                    da_mah.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Trim(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1))
                Else
                    da_mah.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(sal))
                    da_mah.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Val(mah))
                End If
            End If
            ' When the report form is visible, the issue period is always sal and mah, regardless
            ' of mohasebe_moavage.
            If G_Frm_M_gozaresh_Hogog01a.Visible = True Then
                da_mah.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(sal))
                da_mah.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Val(mah))
            End If
            da_mah.Fill(DtgerohMoshakhsat)

            With DtgerohMoshakhsat.DefaultView
                ' The procedure's result is filtered client-side through DefaultView. Later reads
                ' index DefaultView, not Rows, so only matching rows produce columns.
                .RowFilter = "   code_estekhdam='" & Val(code_estakhdam) & "'" & _
                             "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "
            End With
            If DtgerohMoshakhsat.DefaultView.Count > 0 Then
                Dim radif_mahane As Integer = 0

                While radif_mahane <= DtgerohMoshakhsat.DefaultView.Count - 1
                    ' Field 11 of each row becomes the header and field 0 becomes the row-0 value.
                    ' With NoeMali 3, rows named by either of the two literal names here are
                    ' skipped. Otherwise, only rows named by the single literal on the Else side
                    ' are skipped.
                    If set_narmafzar.NoeMali = 3 Then
                        If Trim(DtgerohMoshakhsat.DefaultView(radif_mahane)(11).ToString) <> "ماموریت با بیتوته" And Trim(DtgerohMoshakhsat.DefaultView(radif_mahane)(11).ToString) <> "ماموریت بدون بیتوته" Then

                            DataGridView1.Columns.Add("M" & i, Trim(DtgerohMoshakhsat.DefaultView(radif_mahane)(11).ToString))
                            CType(DataGridView1.Columns("M" & i), DataGridViewTextBoxColumn).MaxInputLength = 10
                            DataGridView1.Columns("M" & i).DefaultCellStyle.Format = "N0"
                            DataGridView1.Rows(0).Cells(i).Value = Val(DtgerohMoshakhsat.DefaultView(radif_mahane)(0).ToString)
                            ' Records the name of the column whose header matches the
                            ' effective-work literal, and gives it two decimals.
                            ' column_karkard_moaser keeps its previous value if no row matches.
                            If Trim(DtgerohMoshakhsat.DefaultView(radif_mahane)(11).ToString) = "کارکرد موثر" Then
                                column_karkard_moaser = "M" & i
                                DataGridView1.Columns("M" & i).DefaultCellStyle.Format = "N2"
                            End If
                            DataGridView1.Columns("M" & i).SortMode = DataGridViewColumnSortMode.NotSortable
                            i += 1
                        End If
                    Else
                        If Trim(DtgerohMoshakhsat.DefaultView(radif_mahane)(11).ToString) <> "هزینه سفر" Then
                            DataGridView1.Columns.Add("M" & i, Trim(DtgerohMoshakhsat.DefaultView(radif_mahane)(11).ToString))
                            CType(DataGridView1.Columns("M" & i), DataGridViewTextBoxColumn).MaxInputLength = 10
                            DataGridView1.Columns("M" & i).DefaultCellStyle.Format = "N0"
                            DataGridView1.Rows(0).Cells(i).Value = Val(DtgerohMoshakhsat.DefaultView(radif_mahane)(0).ToString)
                            If Trim(DtgerohMoshakhsat.DefaultView(radif_mahane)(11).ToString) = "کارکرد موثر" Then
                                column_karkard_moaser = "M" & i
                                DataGridView1.Columns("M" & i).DefaultCellStyle.Format = "N2"
                            End If
                            DataGridView1.Columns("M" & i).SortMode = DataGridViewColumnSortMode.NotSortable
                            i += 1
                        End If

                    End If
                    radif_mahane += 1
                End While
            End If
        End If

        ' The fixed summary columns below each start with 0 in row 0. Their order is fixed, and it
        ' places them after all M columns and before the deduction columns.
        DataGridView1.Columns.Add("sum_moavage", "معوقه")
        DataGridView1.Columns("sum_moavage").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("sum_moavage").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(i).Value = 0
        i += 1

        DataGridView1.Columns.Add("sum_mazaya", "جمع مزایا")
        DataGridView1.Columns("sum_mazaya").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("sum_mazaya").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(i).Value = 0
        i += 1
        DataGridView1.Columns.Add("bime_mashmol", "مشمول بیمه")
        DataGridView1.Columns("bime_mashmol").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("bime_mashmol").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(i).Value = 0
        i += 1

        DataGridView1.Columns.Add("maliat_mashmol", "مشمول مالیات")
        DataGridView1.Columns("maliat_mashmol").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("maliat_mashmol").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(i).Value = 0
        i += 1

        DataGridView1.Columns.Add("Qmaliat_masmolM", "مشمول مالیات معوقه")
        DataGridView1.Columns("Qmaliat_masmolM").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("Qmaliat_masmolM").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(i).Value = 0
        i += 1

        DataGridView1.Columns.Add("maliat_mashmol_asli", "مشمول مالیات اصلی")
        DataGridView1.Columns("maliat_mashmol_asli").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("maliat_mashmol_asli").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(i).Value = 0
        i += 1

        DataGridView1.Columns.Add("sum_mablag_maliat_gamli", "معوقه مالیات")
        DataGridView1.Columns("sum_mablag_maliat_gamli").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("sum_mablag_maliat_gamli").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(i).Value = 0
        i += 1

        DataGridView1.Columns.Add("bime_mashmol_baznashastagi", "مشمول بازنشستگی")
        DataGridView1.Columns("bime_mashmol_baznashastagi").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("bime_mashmol_baznashastagi").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(i).Value = 0
        i += 1

        DataGridView1.Columns.Add("mablag_maliat", "مالیات")
        DataGridView1.Columns("mablag_maliat").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("mablag_maliat").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(i).Value = 0
        i += 1

        DataGridView1.Columns.Add("mogarrymahaval", "مقرری ماه اول")
        DataGridView1.Columns("mogarrymahaval").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("mogarrymahaval").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(i).Value = 0
        i += 1

        DataGridView1.Columns.Add("mogarrymahaval_gabl", "مقرری ماه اول قبلی")
        DataGridView1.Columns("mogarrymahaval_gabl").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("mogarrymahaval_gabl").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(i).Value = 0
        i += 1

        Dim dt_kosorati_siml As New DataTable
        ' Deduction columns take their parameters by the same rules as the M columns. Each
        ' filtered row adds an "o"-prefixed column, with field 11 as the header and field 0 as the
        ' row-0 value.
        Dim da_kosorati_siml As New SqlDataAdapter("kosorat_motabar_Ev_Etelaate_Mahane", set_data.con)

        da_kosorati_siml.SelectCommand.CommandType = CommandType.StoredProcedure
        da_kosorati_siml.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(sal))
        da_kosorati_siml.SelectCommand.Parameters.AddWithValue("@mah_rooz", Val(mah))

        If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True And G_Frm_M_gozaresh_Hogog01a.Visible = False Then
            If mohasebe_moavage = True Then
                da_kosorati_siml.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3.Text))
                da_kosorati_siml.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Trim(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1.SelectedIndex + 1))
            Else
                da_kosorati_siml.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(sal))
                da_kosorati_siml.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Val(mah))
            End If
        End If
        If F_Frm_Ev_Etelaate_Mahane2.Visible = True And G_Frm_M_gozaresh_Hogog01a.Visible = False Then
            If mohasebe_moavage = True Then
                da_kosorati_siml.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(F_Frm_Ev_Etelaate_Mahane2.t3.Text))
                da_kosorati_siml.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Trim(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1))
            Else
                da_kosorati_siml.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(sal))
                da_kosorati_siml.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Val(mah))
            End If
        End If
        If G_Frm_M_gozaresh_Hogog01a.Visible = True Then
            da_kosorati_siml.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(sal))
            da_kosorati_siml.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Val(mah))

        End If

        da_kosorati_siml.Fill(dt_kosorati_siml)
        With dt_kosorati_siml.DefaultView
            .RowFilter = " code_estekhdam='" & Val(code_estakhdam) & "'" & _
                             "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   "
        End With
        If dt_kosorati_siml.DefaultView.Count > 0 Then
            Dim radif_kosorat As Integer = 0
            While radif_kosorat <= dt_kosorati_siml.DefaultView.Count - 1
                DataGridView1.Columns.Add("o" & i, Trim(dt_kosorati_siml.DefaultView(radif_kosorat)(11).ToString))
                CType(DataGridView1.Columns("o" & i), DataGridViewTextBoxColumn).MaxInputLength = 10
                DataGridView1.Columns("o" & i).DefaultCellStyle.Format = "N0"
                DataGridView1.Rows(0).Cells(i).Value = Val(dt_kosorati_siml.DefaultView(radif_kosorat)(0).ToString)
                DataGridView1.Columns("o" & i).SortMode = DataGridViewColumnSortMode.NotSortable
                i += 1
                radif_kosorat += 1
            End While
        End If

        Dim dt_vam_tashilat As New DataTable
        Dim name_girande As String = ""
        ' When this form is hidden, the loan query is limited to code_girande equal to the
        ' quote-doubled code_p, in addition to the IN list below.
        If Me.Visible = False Then name_girande = "  code_girande='" & code_p & "' and "

        Dim [cstr] As String = ""
        ' The IN list is built from column 0 of every row in the report's DataGridView2. A visible
        ' single-person or monthly form overrides it with its t6 text, and Mahane2 wins because it
        ' is checked last.
        If G_Frm_M_gozaresh_Hogog01a.Visible = True Then
            Dim radif_personel As Integer = 0
            While radif_personel <= G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows.Count - 1
                If [cstr] = "" Then
                    [cstr] = Trim(G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows(radif_personel).Cells(0).Value.ToString)
                Else
                    [cstr] += "," & Trim(G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows(radif_personel).Cells(0).Value.ToString)
                End If
                radif_personel += 1
            End While
        End If
        If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True Then
            [cstr] = Trim(F_Frm_Ev_Etelaate_Mahane_Fardi2.t6.Text)
        End If
        If F_Frm_Ev_Etelaate_Mahane2.Visible = True Then
            [cstr] = Trim(F_Frm_Ev_Etelaate_Mahane2.t6.Text)
        End If
        ' QuotedInList turns, for example, "12, 7" into "(N'12',N'7')" for the code_girande IN
        ' clause.
        [cstr] = "(" & QuotedInList([cstr]) & ")"

        ' A loan is included once its first installment falls on or before the requested month.
        ' With sal 1402 and mah 5, that covers sale_geste1 1401 in any month and 1402 with
        ' mahe_geste1 1 to 5. Rows with geyre_faal '1' are excluded.
        dt_vam_tashilat = objDbfunctions.FunQry("select shomare,name_tarkibi from p_mandeye_vam_koli_show where " & name_girande & _
                                               "  (sale_geste1<" & Val(sal) & " or (sale_geste1=" & Val(sal) & " and mahe_geste1<=" & Val(mah) & ") ) " & _
                                               " and geyre_faal<>'1' and  code_estekhdam='" & Val(code_estakhdam) & "'" & _
                                              "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_girande in " & [cstr] & "  ", ClsFunction.DataType.DataTable)
        If dt_vam_tashilat.Rows.Count > 0 Then
            Dim radif_vam As Integer = 0
            While radif_vam <= dt_vam_tashilat.DefaultView.Count - 1
                ' Each loan row adds a "vam" column with name_tarkibi as the header and shomare as
                ' the row-0 value. These columns keep the default sort mode.
                DataGridView1.Columns.Add("vam" & i, Trim(dt_vam_tashilat.DefaultView(radif_vam)(1).ToString))
                CType(DataGridView1.Columns("vam" & i), DataGridViewTextBoxColumn).MaxInputLength = 10
                DataGridView1.Columns("vam" & i).DefaultCellStyle.Format = "N0"
                DataGridView1.Rows(0).Cells(i).Value = Val(dt_vam_tashilat.DefaultView(radif_vam)(0).ToString)
                i += 1
                radif_vam += 1
            End While
        End If

        ' The same variable is reused for the p_av_moarefi_vam definitions ordered by olaviat.
        ' Each definition adds an "o"-prefixed column whose row-0 value is its olaviat, so these
        ' names share the prefix with the deduction columns but not their indexes.
        dt_vam_tashilat = objDbfunctions.FunQry("select olaviat,name_vam from p_av_moarefi_vam order by  olaviat  ", ClsFunction.DataType.DataTable)
        If dt_vam_tashilat.Rows.Count > 0 Then
            Dim radif_vam As Integer = 0
            While radif_vam <= dt_vam_tashilat.DefaultView.Count - 1
                ' Exceptions inside the loop are swallowed, and i and radif_vam advance whether or
                ' not the Try body succeeds.
                Try
                    DataGridView1.Columns.Add("o" & i, Trim(dt_vam_tashilat.DefaultView(radif_vam)(1).ToString))
                    CType(DataGridView1.Columns("o" & i), DataGridViewTextBoxColumn).MaxInputLength = 10
                    DataGridView1.Columns("o" & i).DefaultCellStyle.Format = "N0"
                    DataGridView1.Rows(0).Cells(i).Value = Val(dt_vam_tashilat.DefaultView(radif_vam)(0).ToString)
                    DataGridView1.Columns("o" & i).SortMode = DataGridViewColumnSortMode.NotSortable
                Catch ex As Exception
                End Try

                i += 1
                radif_vam += 1
            End While
        End If
        DataGridView1.Columns.Add("sum_moavage_k", "معوقه")
        DataGridView1.Columns("sum_moavage_k").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("sum_moavage_k").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(i).Value = 0
        i += 1
        ' The sum_kosorat and sum_tahodatt columns get no row-0 value, so those cells stay unset
        ' while i still advances.
        DataGridView1.Columns.Add("sum_kosorat", "جمع کسورات")
        DataGridView1.Columns("sum_kosorat").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("sum_kosorat").SortMode = DataGridViewColumnSortMode.NotSortable

        i += 1

        Dim tahodatt As New DataTable
        ' Commitment columns use the same parameter rules and filter. Each filtered row adds a "t"
        ' column, with field 11 as the header and field 0 as the row-0 value.
        Dim da_tahodatt As New SqlDataAdapter("taahodat_Ev_Etelaate_Mahane", set_data.con)
        da_tahodatt.SelectCommand.CommandType = CommandType.StoredProcedure
        da_tahodatt.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(sal))
        da_tahodatt.SelectCommand.Parameters.AddWithValue("@mah_rooz", Val(mah))

        If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True And G_Frm_M_gozaresh_Hogog01a.Visible = False Then
            If mohasebe_moavage = True Then
                da_tahodatt.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(F_Frm_Ev_Etelaate_Mahane_Fardi2.t3.Text))
                da_tahodatt.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Trim(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1.SelectedIndex + 1))
            Else
                da_tahodatt.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(sal))
                da_tahodatt.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Val(mah))
            End If
        End If
        If F_Frm_Ev_Etelaate_Mahane2.Visible = True And G_Frm_M_gozaresh_Hogog01a.Visible = False Then
            If mohasebe_moavage = True Then
                da_tahodatt.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(F_Frm_Ev_Etelaate_Mahane2.t3.Text))
                da_tahodatt.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Trim(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1))
            Else
                da_tahodatt.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(sal))
                da_tahodatt.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Val(mah))
            End If
        End If

        If G_Frm_M_gozaresh_Hogog01a.Visible = True Then
            da_tahodatt.SelectCommand.Parameters.AddWithValue("@sale_sodor", Trim(sal))
            da_tahodatt.SelectCommand.Parameters.AddWithValue("@mahe_sodor", Val(mah))
        End If

        da_tahodatt.Fill(tahodatt)
        With tahodatt.DefaultView
            .RowFilter = " code_estekhdam='" & Val(code_estakhdam) & "'" & _
                             "      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   "
        End With
        If tahodatt.DefaultView.Count > 0 Then
            Dim radif_taahodat As Integer = 0
            While radif_taahodat <= tahodatt.DefaultView.Count - 1


                DataGridView1.Columns.Add("t" & i, Trim(tahodatt.DefaultView(radif_taahodat)(11).ToString))
                CType(DataGridView1.Columns("t" & i), DataGridViewTextBoxColumn).MaxInputLength = 10
                DataGridView1.Rows(0).Cells(i).Value = Val(tahodatt.DefaultView(radif_taahodat)(0).ToString)
                DataGridView1.Columns("t" & i).DefaultCellStyle.Format = "N0"
                DataGridView1.Columns("t" & i).SortMode = DataGridViewColumnSortMode.NotSortable
                i += 1
                radif_taahodat += 1
            End While
        End If
        ' The columns from here to the end are fixed and follow every dynamic column. Code that
        ' finds them by name is unaffected by how many dynamic columns were added before them.
        DataGridView1.Columns.Add("tMalaliyatKarkonan", "مالیات - معافیت کارکنان")
        DataGridView1.Columns("tMalaliyatKarkonan").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("tMalaliyatKarkonan").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(i).Value = 0
        i += 1
        DataGridView1.Columns.Add("sum_tahodatt", "جمع تعهدات")
        DataGridView1.Columns("sum_tahodatt").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("sum_tahodatt").SortMode = DataGridViewColumnSortMode.NotSortable

        i += 1
        DataGridView1.Columns.Add("sum_daryafti", "خالص پرداختی")
        DataGridView1.Columns("sum_daryafti").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("sum_daryafti").SortMode = DataGridViewColumnSortMode.NotSortable
        i += 1

        DataGridView1.Columns.Add("maliayat_azafekari", "مالیات اضافه کاری")
        DataGridView1.Columns("maliayat_azafekari").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("maliayat_azafekari").SortMode = DataGridViewColumnSortMode.NotSortable
        ' maliayat_azafekari is added but hidden, so it can hold values without being shown.
        DataGridView1.Columns("maliayat_azafekari").Visible = False

        i += 1


        DataGridView1.Columns.Add("dastmozderozane", "دستمزد روزانه")
        DataGridView1.Columns("dastmozderozane").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("dastmozderozane").SortMode = DataGridViewColumnSortMode.NotSortable
        i += 1

        DataGridView1.Columns.Add("dastmozdemahane", "دستمزد ماهانه")
        DataGridView1.Columns("dastmozdemahane").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("dastmozdemahane").SortMode = DataGridViewColumnSortMode.NotSortable

        ' The "round" column exists only when this form is hidden. The i += 1 inside the If keeps
        ' the counter aligned in both cases.
        If Me.Visible = False Then
            i += 1
            DataGridView1.Columns.Add("round", "رندکردن")
            DataGridView1.Columns("round").SortMode = DataGridViewColumnSortMode.NotSortable
        End If
        i += 1
        ' The header text comes from the bime_masmolAsli member rather than a literal. This column
        ' is always the last one added.
        DataGridView1.Columns.Add("bime_masmolAsli", bime_masmolAsli)
        DataGridView1.Columns("bime_masmolAsli").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("bime_masmolAsli").SortMode = DataGridViewColumnSortMode.NotSortable
    End Sub

    ''' <summary>
    ''' Splits on commas, trims each item, doubles its single quotes and wraps it as N'...'. For
    ''' example, "a, b'c" gives "N'a',N'b''c'". The caller adds the surrounding parentheses.
    ''' </summary>
    Private Shared Function QuotedInList(ByVal values As String) As String
        Dim items() As String = values.Split(","c)
        For n As Integer = 0 To items.Length - 1
            items(n) = "N'" & Replace(Trim(items(n)), "'", "''") & "'"
        Next
        Return String.Join(",", items)
    End Function


End Class
