' Builds a monthly payroll grid for one person and one year, either all twelve months or a single
' month, using the year, month index, person code and optional item-name filter read from the
' controls of G_Frm_M_gozaresh_Hogog2. It then renders that grid as a summary report or as per-row
' pay slips. The load event and lode_asli first call frm_lode_aval, which rebuilds the grid's
' columns from three definition queries plus fixed summary columns. They then call lode, which
' fills each cell with a summed amount from p_M_Mohasebe_Hogog, writes column totals into the last
' row and hides all-zero columns. print and print_fish read the filled grid back. They depend on
' the first letter of each column name ("M", "o", "t", "s", "m", "b") and on the last row being
' the totals row. So frm_lode_aval must run before lode, and lode before either print path.
#Region "Imports"
Imports calriro.DateFunction
Imports Fensaro.Lan_payrol
Imports Fensaro.set_data
Imports System.Data.SqlClient
Imports TextBoxEvent_Fensaro_Class
Imports System.Math
Imports calriro.modPublic
#End Region

''' <summary>
''' A form whose state lives in the fields below and in DataGridView1. Column order and names set by
''' frm_lode_aval act as the contract that lode, print and print_fish all read.
''' </summary>
Public Class G_Frm_M_gozaresh_Hogog_M21
    ''' <summary>
    ''' All four are Strings, even though lode_asli and the load handler assign the integers 1 and
    ''' 12 to them through implicit conversion. frm_lode_aval has parameters with the same names, so
    ''' its zero-padding changes only its local copies, not these fields.
    ''' </summary>
    Dim mah_ta, sal_ta, mah_as, sal_as As String
    ''' <summary>
    ''' Set by frm_lode_aval as the year, the padded month and "01", joined with "/".
    ''' </summary>
    Dim date_shoro As String
    ''' <summary>
    ''' Set by frm_lode_aval to the end year and padded end month, with a day chosen by month number
    ''' (31, 30 or 29).
    ''' </summary>
    Dim date_payan As String
    ''' <summary>
    ''' Copied from the code_estakhdam_in argument of frm_lode_aval. The load paths pass this same
    ''' field back in, so it keeps whatever value it already had.
    ''' </summary>
    Dim code_estakhdam As Integer
    ''' <summary>
    ''' Name of the grid column whose header matched the literal tested in frm_lode_aval. That
    ''' column is hidden and formatted N2. print reads its cells per row. It is reset to empty on
    ''' every rebuild and stays empty when no such item is defined.
    ''' </summary>
    Dim column_karkard_moaser As String
    ''' <summary>
    ''' Set to True each time frm_lode runs.
    ''' </summary>
    Public mohasebe_hogog As Boolean


    ''' <summary>
    ''' Escape closes the form and F6 opens the summary report. Both fire only when the form itself
    ''' receives the key event.
    ''' </summary>
    Private Sub Form_M_Mohasebe_Hogog_M_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Closing here ends the form without printing.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' F6 runs the same print path as ToolStripButton7.
        If e.KeyCode = Keys.F6 Then
            print()

        End If
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' SQL literal; for example, the
    ''' text O'Neil becomes O''Neil. Only values passed through this are escaped; values
    ''' concatenated directly are not.
    ''' </summary>
    Private Function sql_text(ByVal text As String) As String
        sql_text = Replace(text, "'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds the grid layout from scratch. It adds one label row per month plus a totals row,
    ''' one "M" column per benefit definition, fixed summary columns, one "o" column per deduction
    ''' definition, more fixed columns, one "t" column per commitment definition, and closing totals
    ''' columns. Definitions are chosen as of the end year and month. code_p is only read when the
    ''' form is not visible.
    ''' </summary>
    Public Sub frm_lode_aval(ByVal sal_as As String, ByVal sal_ta As String, ByVal mah_as As String, ByVal mah_ta As String, ByVal code_estakhdam_in As Integer, Optional ByVal code_p As String = "")
        code_estakhdam = code_estakhdam_in
        ' Pads one-digit months so dates keep a two-digit month; for example, "3" becomes "03",
        ' while "11" stays "11".
        If Val(mah_as) < 10 Then mah_as = "0" & mah_as
        If Val(mah_ta) < 10 Then mah_ta = "0" & mah_ta


        ' With year Y and start month "03", this gives "Y/03/01".
        date_shoro = Trim(Trim(sal_as.ToString) & "/" & Trim(mah_as.ToString) & "/01")

        ' Picks the last day by month number. Months 1 to 6 get 31, month 12 gets 29, and 7 to 11
        ' get 30; for example, "08" has Val 8, which falls to Case Else and gives "/30".
        Select Case Val(mah_ta)
            Case Is < 7
                date_payan = Trim(Trim(sal_ta.ToString) & "/" & Trim(mah_ta.ToString) & "/31")
            Case Is = 12
                date_payan = Trim(Trim(sal_ta.ToString) & "/" & Trim(mah_ta.ToString) & "/29")
            Case Else
                date_payan = Trim(Trim(sal_ta.ToString) & "/" & Trim(mah_ta.ToString) & "/30")
        End Select

        ' Rows and columns are both cleared, so repeated calls rebuild the layout instead of
        ' appending to it. Failures here are ignored.
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns.Clear()
        Catch ex As Exception

        End Try
        ' Running counter used only as a suffix so every generated column name ("M"&i, "o"&i,
        ' "t"&i) is unique. It is 1 when the first benefit column is added, giving "M1".
        Dim i As Integer = 0

        ' Column 0 holds the month label of each row. lode starts filling at column 1, and
        ' print_fish reads from column 2.
        DataGridView1.Columns.Add("Column0", "ماهها")
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try

        ' Index 0 of c1 means all months, giving twelve month rows plus totals (13 rows). Any
        ' other index gives a single month row plus totals (2 rows). lode and print rely on these
        ' two shapes.
        If Val(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex) = 0 Then
            For mah = 1 To 12
                DataGridView1.Rows.Add(set_name_mah(mah))
            Next
        Else
            DataGridView1.Rows.Add(set_name_mah(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex))

        End If
        ' The totals row is always the last row. lode writes column sums into it, print turns it
        ' into the jam_ parameters, and the slip buttons exclude it.
        DataGridView1.Rows.Add("جمع")
        ' Advances the counter so the first generated column gets suffix 1.
        i = i + 1


        DataGridView1.Columns(("Column0")).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(0).Width = 100
        ' Columns are made non-sortable throughout. lode writes by row position (month - 1) and
        ' treats the last row as totals, so a user sort would misalign months and totals.
        DataGridView1.Columns(("Column0")).SortMode = DataGridViewColumnSortMode.NotSortable
        Dim dt_mazaya As New DataTable
        Dim dt_mazaya2 As New DataTable

        ' For each benefit name, keeps the definition row with the largest code_makhfi among rows
        ' with the same name and code_estekhdam whose execution year is before sal_ta, or equal
        ' with month not past mah_ta. It also requires geyre_faal '0', sabt '1', and the five
        ' module-level code_ values. The right join to p_av_moarefi_mazaya supplies the sort
        ' column used in ORDER BY.
        dt_mazaya2 = objDbfunctions.FunQry("SELECT      p_av_mazaya_khososiat.name_mazaya " & _
                                "  FROM         p_av_moarefi_mazaya  RIGHT OUTER JOIN p_av_mazaya_khososiat " & _
                                " ON  p_av_moarefi_mazaya.code_dy = p_av_mazaya_khososiat.code_dy AND p_av_moarefi_mazaya.code_da = p_av_mazaya_khososiat.code_da" & _
                                " AND p_av_moarefi_mazaya.code_b = p_av_mazaya_khososiat.code_b AND p_av_moarefi_mazaya.code_sh = p_av_mazaya_khososiat.code_sh AND  " & _
                                " p_av_moarefi_mazaya.code_a = p_av_mazaya_khososiat.code_a AND p_av_moarefi_mazaya.name_mazaya = p_av_mazaya_khososiat.name_mazaya where p_av_mazaya_khososiat.code_makhfi  IN  (SELECT  max(code_makhfi)" & _
                                " FROM         p_av_mazaya_khososiat AS a  WHERE        code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and" & _
                                " code_da='" & code_da & "' and code_dy='" & code_dy & "'  and     a.name_mazaya = p_av_mazaya_khososiat.name_mazaya AND " & _
                                "a.code_estekhdam = p_av_mazaya_khososiat.code_estekhdam     and ((a.sale_ejra<'" & sql_text(sal_ta) & "' or " & _
                                " (a.sale_ejra= '" & sql_text(sal_ta) & "'  and    a.mahe_ejra<='" & Val(mah_ta) & "' ))  )) and p_av_mazaya_khososiat.geyre_faal='0' and p_av_mazaya_khososiat.sabt='1' " & _
                                "     and p_av_mazaya_khososiat.code_a='" & code_a & "'  and p_av_mazaya_khososiat.code_sh='" & code_sh & "' and p_av_mazaya_khososiat.code_b='" & code_b & "' and p_av_mazaya_khososiat.code_da='" & code_da & "' and p_av_mazaya_khososiat.code_dy='" & code_dy & "'     " & _
                                " ORDER BY p_av_moarefi_mazaya.sort,sale_sodor DESC, mahe_sodor DESC ", DataType.DataTable)

        ' Passed through SelectDistinct on name_mazaya, so a name shared by several code_estekhdam
        ' rows is meant to produce one grid column. The column's header text is the name itself,
        ' which lode later uses as the name_amalkar filter.
        dt_mazaya2 = SelectDistinct(dt_mazaya2, "name_mazaya")
        ' Cleared before the scan so a name from a previous build cannot survive a rebuild that no
        ' longer defines that item.
        column_karkard_moaser = ""


        ' An empty result adds no "M" columns; the fixed summary columns are still added below.
        If dt_mazaya2.Rows.Count > 0 Then

            For k = 0 To dt_mazaya2.Rows.Count - 1
                DataGridView1.Columns.Add(("M" & i), Trim(dt_mazaya2.Rows(k)(0).ToString))
                DirectCast(DataGridView1.Columns(("M" & i)), DataGridViewTextBoxColumn).MaxInputLength = 10
                DataGridView1.Columns(("M" & i)).DefaultCellStyle.Format = "N0"
                ' The one benefit whose header equals this literal becomes a hidden two-decimal
                ' column remembered in column_karkard_moaser. print reads it for the quantity
                ' text, and print_fish copies its value into the slip's quantity list instead of
                ' the benefit list.
                If Trim(dt_mazaya2.Rows(k)(0).ToString) = "کارکرد موثر" Then
                    column_karkard_moaser = "M" & i
                    DataGridView1.Columns(("M" & i)).DefaultCellStyle.Format = "N2"
                    DataGridView1.Columns(("M" & i)).Visible = False
                End If

                ' Advancing i per column keeps names such as M1, M2 and M3 unique across all three
                ' groups.
                DataGridView1.Columns(("M" & i)).SortMode = DataGridViewColumnSortMode.NotSortable
                i = i + 1
            Next

        End If

        ' The fixed columns from here on have names starting with "s", "b" or "m". lode matches
        ' them to noe_amalkar by first letter, except sum_moavage, which is matched exactly. print
        ' routes some of them into the benefit or deduction fields by exact name.
        DataGridView1.Columns.Add("sum_moavage", "معوقه")
        DataGridView1.Columns(("sum_moavage")).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(("sum_moavage")).DefaultCellStyle.Format = "N0"
        i = i + 1


        ' Together with sum_daryafti, this is the only column that lode tops up with the
        ' p_M_Mohasebe_Eydi total. The match is made on its header text.
        DataGridView1.Columns.Add("sum_mazaya", "جمع مزایا")
        DataGridView1.Columns(("sum_mazaya")).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(("sum_mazaya")).DefaultCellStyle.Format = "N0"
        i = i + 1

        ' Its name starts with "b", so print places it in neither the benefit nor the deduction
        ' fields.
        DataGridView1.Columns.Add("bime_mashmol", "مشمول بیمه")
        DataGridView1.Columns(("bime_mashmol")).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(("bime_mashmol")).DefaultCellStyle.Format = "N0"
        i = i + 1


        DataGridView1.Columns.Add("bime_mashmol_baznashastagi", "مشمول بازنشستگی")
        DataGridView1.Columns(("bime_mashmol_baznashastagi")).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(("bime_mashmol_baznashastagi")).DefaultCellStyle.Format = "N0"
        i = i + 1

        DataGridView1.Columns.Add("maliat_mashmol", "مشمول مالیات")
        DataGridView1.Columns(("maliat_mashmol")).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(("maliat_mashmol")).DefaultCellStyle.Format = "N0"
        i = i + 1

        ' print and print_fish list this column, mablag_maliat, mogarrymahaval and sum_moavage_k
        ' under deductions, matched by exact name.
        DataGridView1.Columns.Add("sum_mablag_maliat_gamli", "معوقه مالیات")
        DataGridView1.Columns(("sum_mablag_maliat_gamli")).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(("sum_mablag_maliat_gamli")).DefaultCellStyle.Format = "N0"
        i = i + 1

        DataGridView1.Columns.Add("mablag_maliat", "مالیات")
        DataGridView1.Columns(("mablag_maliat")).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(("mablag_maliat")).DefaultCellStyle.Format = "N0"
        i = i + 1

        DataGridView1.Columns.Add("mogarrymahaval", "مقرری ماه اول")
        DataGridView1.Columns(("mogarrymahaval")).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(("mogarrymahaval")).DefaultCellStyle.Format = "N0"
        i = i + 1


        ' Same selection rule as the benefit query above: the latest definition per name and
        ' code_estekhdam as of the end year and month, active and recorded, ordered by the
        ' introduction table's sort column.
        Dim dt_kosorat As New DataTable

        dt_kosorat = objDbfunctions.FunQry("SELECT     p_av_kosorat_khososiat.name_kosorat " & _
                                " FROM         p_av_moarefi_kosorat  RIGHT OUTER JOIN p_av_kosorat_khososiat " & _
                                " ON  p_av_moarefi_kosorat.code_dy = p_av_kosorat_khososiat.code_dy AND p_av_moarefi_kosorat.code_da = p_av_kosorat_khososiat.code_da" & _
                                " AND p_av_moarefi_kosorat.code_b = p_av_kosorat_khososiat.code_b AND p_av_moarefi_kosorat.code_sh = p_av_kosorat_khososiat.code_sh AND  " & _
                                " p_av_moarefi_kosorat.code_a = p_av_kosorat_khososiat.code_a AND p_av_moarefi_kosorat.name_kosorat = p_av_kosorat_khososiat.name_kosorat where p_av_kosorat_khososiat.code_makhfi  IN  (SELECT  max(code_makhfi)" & _
                                " FROM         p_av_kosorat_khososiat AS a  WHERE       a.name_kosorat = p_av_kosorat_khososiat.name_kosorat     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and" & _
                                " code_da='" & code_da & "' and code_dy='" & code_dy & "'   AND a.code_estekhdam = p_av_kosorat_khososiat.code_estekhdam     and ((a.sale_ejra<'" & sql_text(sal_ta) & "' or " & _
                                " (a.sale_ejra= '" & sql_text(sal_ta) & "'  and    a.mahe_ejra<='" & Val(mah_ta) & "' ))  )) and p_av_kosorat_khososiat.geyre_faal='0' and p_av_kosorat_khososiat.sabt='1' " & _
                                " and p_av_kosorat_khososiat.code_a='" & code_a & "'  and p_av_kosorat_khososiat.code_sh='" & code_sh & "' and p_av_kosorat_khososiat.code_b='" & code_b & "' and p_av_kosorat_khososiat.code_da='" & code_da & "' and p_av_kosorat_khososiat.code_dy='" & code_dy & "'  " & _
                                " ORDER BY p_av_moarefi_kosorat.sort,sale_sodor DESC, mahe_sodor DESC ", DataType.DataTable)

        dt_kosorat = SelectDistinct(dt_kosorat, "name_kosorat")

        ' DefaultView has no filter here, so its count equals the row count. Each deduction name
        ' becomes an "o" column that lode queries with noe_amalkar like 'o%'.
        If dt_kosorat.DefaultView.Count > 0 Then
            For k = 0 To dt_kosorat.DefaultView.Count - 1
                DataGridView1.Columns.Add(("o" & i), Trim(dt_kosorat.DefaultView.Item(k)(0).ToString))
                DirectCast(DataGridView1.Columns(("o" & i)), DataGridViewTextBoxColumn).MaxInputLength = 10
                DataGridView1.Columns(("o" & i)).DefaultCellStyle.Format = "N0"
                DataGridView1.Columns(("o" & i)).SortMode = DataGridViewColumnSortMode.NotSortable
                i = i + 1
            Next

        End If

        Dim dt As New DataTable
        Dim where_girandeh As String = ""
        ' When the form is filled without being shown, a person filter on code_girande is prepared
        ' from code_p.
        If Me.Visible = False Then
            where_girandeh = "  code_girande='" & code_p & "' and "
        End If
        Dim str_sabt_eydi As String = ""

        ' Has the same header text as sum_moavage but is matched in lode by its own exact name.
        ' This keeps its amounts separate and lets print route it to the deduction side.
        DataGridView1.Columns.Add("sum_moavage_k", "معوقه")
        DataGridView1.Columns(("sum_moavage_k")).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(("sum_moavage_k")).DefaultCellStyle.Format = "N0"
        i = i + 1

        DataGridView1.Columns.Add("sum_kosorat", "جمع کسورات")
        DataGridView1.Columns(("sum_kosorat")).DefaultCellStyle.Format = "N0"
        DataGridView1.Columns(("sum_kosorat")).SortMode = DataGridViewColumnSortMode.NotSortable
        i = i + 1

        ' Same selection rule again, for commitment definitions; each becomes a "t" column.
        Dim dt_taahodat As New DataTable
        dt_taahodat = objDbfunctions.FunQry("SELECT      p_av_taahodat_khososiat.name_taahodat " & _
                                " FROM         p_av_moarefi_taahodat  RIGHT OUTER JOIN p_av_taahodat_khososiat " & _
                                " ON   p_av_moarefi_taahodat.code_dy = p_av_taahodat_khososiat.code_dy AND p_av_moarefi_taahodat.code_da = p_av_taahodat_khososiat.code_da" & _
                                " AND p_av_moarefi_taahodat.code_b = p_av_taahodat_khososiat.code_b AND p_av_moarefi_taahodat.code_sh = p_av_taahodat_khososiat.code_sh AND  " & _
                                " p_av_moarefi_taahodat.code_a = p_av_taahodat_khososiat.code_a AND p_av_moarefi_taahodat.name_taahodat = p_av_taahodat_khososiat.name_taahodat where p_av_taahodat_khososiat.code_makhfi  IN  (SELECT  max(code_makhfi)" & _
                                " FROM         p_av_taahodat_khososiat AS a  WHERE       a.name_taahodat = p_av_taahodat_khososiat.name_taahodat     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and" & _
                                " code_da='" & code_da & "' and code_dy='" & code_dy & "'   AND a.code_estekhdam = p_av_taahodat_khososiat.code_estekhdam     and ((a.sale_ejra<'" & sql_text(sal_ta) & "' or " & _
                                " (a.sale_ejra= '" & sql_text(sal_ta) & "'  and    a.mahe_ejra<='" & Val(mah_ta) & "' ))  )) and p_av_taahodat_khososiat.geyre_faal='0' and p_av_taahodat_khososiat.sabt='1' " & _
                                "and p_av_taahodat_khososiat.code_a='" & code_a & "'  and p_av_taahodat_khososiat.code_sh='" & code_sh & "' and p_av_taahodat_khososiat.code_b='" & code_b & "' and p_av_taahodat_khososiat.code_da='" & code_da & "' and p_av_taahodat_khososiat.code_dy='" & code_dy & "'  " & _
                                " ORDER BY p_av_moarefi_taahodat.sort,sale_sodor DESC, mahe_sodor DESC ", DataType.DataTable)

        dt_taahodat = SelectDistinct(dt_taahodat, "name_taahodat")

        ' The "t" columns are the only ones print places in the two commitment fields. print_fish
        ' puts none of them on the slip.
        If dt_taahodat.DefaultView.Count > 0 Then
            For k = 0 To dt_taahodat.DefaultView.Count - 1


                    DataGridView1.Columns.Add(("t" & i), Trim(dt_taahodat.DefaultView.Item(k)(0).ToString))
                    DirectCast(DataGridView1.Columns(("t" & i)), DataGridViewTextBoxColumn).MaxInputLength = 10
                    DataGridView1.Columns(("t" & i)).DefaultCellStyle.Format = "N0"
                    DataGridView1.Columns(("t" & i)).SortMode = DataGridViewColumnSortMode.NotSortable
                    i = i + 1


            Next

        End If
        ' Its amount is collected, along with the other sum columns, into the final report field.
        DataGridView1.Columns.Add("sum_tahodatt", "جمع تعهدات")
        DataGridView1.Columns(("sum_tahodatt")).DefaultCellStyle.Format = "N0"
        DataGridView1.Columns(("sum_tahodatt")).SortMode = DataGridViewColumnSortMode.NotSortable
        i = i + 1

        ' print_fish reads this column's value for the payable amount and converts it to words.
        ' lode adds the p_M_Mohasebe_Eydi total to it.
        DataGridView1.Columns.Add("sum_daryafti", "خالص پرداختی")
        DataGridView1.Columns(("sum_daryafti")).DefaultCellStyle.Format = "N0"
        DataGridView1.Columns(("sum_daryafti")).SortMode = DataGridViewColumnSortMode.NotSortable
        i = i + 1

        ' Starts hidden. lode never makes a column visible, so print never places it in a group,
        ' and it is not among the four sum columns print collects.
        DataGridView1.Columns.Add("maliayat_azafekari", "مالیات اضافه کاری")
        DataGridView1.Columns(("maliayat_azafekari")).DefaultCellStyle.Format = "N0"
        DataGridView1.Columns(("maliayat_azafekari")).SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns(("maliayat_azafekari")).Visible = False
    End Sub

    ''' <summary>
    ''' Runs lode after marking mohasebe_hogog. When G_Frm_M_gozaresh_Hogog2 is visible and no
    ''' person code is passed, any exception from lode is swallowed; otherwise it reaches the
    ''' caller. The function result is never assigned, so callers receive False. The other
    ''' parameters are not read.
    ''' </summary>
    Public Function frm_lode(ByVal code_p As String, ByVal name_p As String, ByVal sal_in As String, ByVal mah_in As String, ByVal code_estakhdam_in As Integer, ByVal olaviat As Integer) As Boolean
        mohasebe_hogog = True
        ' The And here evaluates both sides; the outcome is the same as with AndAlso because both
        ' operands are plain reads.
        If G_Frm_M_gozaresh_Hogog2.Visible = True And code_p = "" Then
            Try
                lode()
            Catch ex As Exception

            End Try
        Else
            lode()
        End If
    End Function
    ''' <summary>
    ''' The same build-and-fill sequence as the load handler, followed by opening the summary
    ''' report. Callers can use it to refresh the form after the year or month selection on
    ''' G_Frm_M_gozaresh_Hogog2 changes.
    ''' </summary>
    Public Sub lode_asli()

        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        Dim DefaultCellStyle1 As New DataGridViewCellStyle
        DefaultCellStyle1.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DefaultCellStyle1


        ' Both range ends take the same year, so the report always covers a single year.
        sal_as = G_Frm_M_gozaresh_Hogog2.t1.Text
        sal_ta = G_Frm_M_gozaresh_Hogog2.t1.Text
        ' Month index 0 selects the full range 1 to 12. Any other index makes start and end the
        ' same month.
        If G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex = 0 Then
            mah_as = 1
            mah_ta = 12
        Else
            mah_as = G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex
            mah_ta = G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex
        End If

        ' The layout must exist before filling; lode returns at once when fewer than two columns
        ' exist.
        frm_lode_aval(Trim(sal_as), Trim(sal_ta), Trim(mah_as), Trim(mah_ta), code_estakhdam)
        ' This fills the grid through lode. The direct lode call on the next statement fills it
        ' again; each pass overwrites every cell it visits, so amounts are not doubled.
        frm_lode("", "", Trim(sal_as), Trim(mah_as), code_estakhdam, 0)

        lode()
        ' Opens the summary report modally once the grid is filled.
        print()
    End Sub

    ''' <summary>
    ''' Same sequence as lode_asli without the print call.
    ''' </summary>
    Private Sub Form_M_Mohasebe_Hogog_M_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        Dim DefaultCellStyle1 As New DataGridViewCellStyle
        DefaultCellStyle1.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DefaultCellStyle1

        sal_as = G_Frm_M_gozaresh_Hogog2.t1.Text
        sal_ta = G_Frm_M_gozaresh_Hogog2.t1.Text
        If G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex = 0 Then
            mah_as = 1
            mah_ta = 12
        Else
            mah_as = G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex
            mah_ta = G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex
        End If
        frm_lode_aval(Trim(sal_as), Trim(sal_ta), Trim(mah_as), Trim(mah_ta), code_estakhdam)
        frm_lode("", "", Trim(sal_as), Trim(mah_as), code_estakhdam, 0)

        lode()


    End Sub
    ''' <summary>
    ''' Zero-pads a month for date strings; for example, "7" becomes "07" and "12" stays "12". Only
    ''' the month-index text in print_fish's bank-account query uses it.
    ''' </summary>
    Private Function set_mah(ByVal mah As String) As String
        set_mah = mah
        If Val(mah) < 10 Then set_mah = "0" & Val(mah)
    End Function
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Fills every data cell. For each column from index 1 and each month in range, it sums magdar
    ''' from p_M_Mohasebe_Hogog for the person in t2, the five code_ values, year sal_as and that
    ''' month. It writes the column total into the last row and hides any column whose total is
    ''' zero. Hidden columns are then skipped by both print paths, so this step decides which items
    ''' appear on the reports.
    ''' </summary>
    Public Sub lode()

        ' Guards against being called before frm_lode_aval has built the columns.
        If DataGridView1.Columns.Count < 2 Then
            Return
        End If
        Dim dt As New DataTable

        Dim where_name_a As String = ""

        ' A name typed in t4 adds name_amalkar = t4 alongside name_amalkar = header. Only the
        ' column whose header equals t4 can then be non-zero, and all others end up hidden.
        If Trim(G_Frm_M_gozaresh_Hogog2.t4.Text) <> "" Then
            where_name_a = " and name_amalkar=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t4.Text)) & "'"
        End If

        ' Already guaranteed by the guard above.
        If (DataGridView1.ColumnCount > 1) Then

            ' Starts at 1 to skip the month-label column.
            For column_count = 1 To DataGridView1.Columns.Count - 1
                Dim sum As Double = 0

                ' Index 0 fills twelve rows, one query per month and column. Otherwise only row 0
                ' is filled, using the month number equal to the c1 index.
                Select Case Val(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex)
                    Case Is = 0

                        Dim mah As Integer = 1
                        ' Month m is written to row m - 1, which matches the row order
                        ' frm_lode_aval added.
                        For mah = 1 To 12

                            ' The column whose header equals this literal takes its amount from
                            ' the p_M_Mohasebe_Eydi table rather than the payroll table. This
                            ' holds when no name filter is set or the filter is that same literal.
                            ' The query keys on the person and on header ids with that year and
                            ' month; the code_ values are not applied.
                            If Trim(DataGridView1.Columns(column_count).HeaderText.ToString) = "عیدی و پاداش" And (where_name_a = "" Or Trim(G_Frm_M_gozaresh_Hogog2.t4.Text) = "عیدی و پاداش") Then

                                dt = objDbfunctions.FunQry(" select sum(KhalasPay) from p_M_Mohasebe_Eydi where     code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and Id in(select Id from p_M_Mohasebe_EydiSarbarg where  sal_jari=" & Val(sal_as) & " and  mah_jari=" & Val(mah) & ") ", DataType.DataTable)

                            ElseIf (Trim(DataGridView1.Columns(column_count).Name.ToString) = "sum_moavage" Or Trim(DataGridView1.Columns(column_count).Name.ToString) = "sum_moavage_k") Then


                                ' The two arrears columns match noe_amalkar exactly against the
                                ' column name ("sum_moavage" or "sum_moavage_k"). This keeps them
                                ' apart even though their headers are identical.
                                dt = objDbfunctions.FunQry(" select sum(magdar) from p_M_Mohasebe_Hogog where name_amalkar=N'" & Trim(DataGridView1.Columns(column_count).HeaderText.ToString) & "' " & where_name_a & "  and code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   sal_jari=" & Val(sal_as) & "  and  mah_jari=" & Val(mah) & "     and noe_amalkar = '" & Trim(DataGridView1.Columns(column_count).Name.ToString) & "'", DataType.DataTable)
                            Else
                                ' All other columns match on header text plus the first letter of
                                ' the column name. For example, "M3" uses noe_amalkar like 'M%',
                                ' "o12" uses 'o%', "sum_kosorat" uses 's%' and "bime_mashmol" uses
                                ' 'b%'.
                                dt = objDbfunctions.FunQry(" select sum(magdar) from p_M_Mohasebe_Hogog where name_amalkar=N'" & Trim(DataGridView1.Columns(column_count).HeaderText.ToString) & "'  " & where_name_a & " and code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     and noe_amalkar like '" & Mid(Trim(DataGridView1.Columns(column_count).Name.ToString), 1, 1) & "%' and sal_jari=" & Val(sal_as) & " and  mah_jari=" & Val(mah) & " ", DataType.DataTable)

                            End If
                            ' An aggregate without GROUP BY returns one row, holding NULL when
                            ' nothing matches. Val of its empty text gives 0, so every visited
                            ' cell gets a number.
                            If dt.Rows.Count > 0 Then
                                DataGridView1.Rows(mah - 1).Cells(column_count).Value = Val(dt.Rows(0)(0).ToString)
                                sum = sum + Val(dt.Rows(0)(0).ToString)
                            End If

                            ' The two columns carrying the headers given to sum_mazaya and
                            ' sum_daryafti also get that month's p_M_Mohasebe_Eydi total added.
                            ' For example, a payroll sum of 5,000,000 plus 2,000,000 from that
                            ' table shows 7,000,000, and both parts enter the column total.
                            If (Trim(DataGridView1.Columns(column_count).HeaderText.ToString) = "جمع مزایا" Or Trim(DataGridView1.Columns(column_count).HeaderText.ToString) = "خالص پرداختی") Then
                                dt = objDbfunctions.FunQry(" select sum(KhalasPay) from p_M_Mohasebe_Eydi where     code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and Id in(select Id from p_M_Mohasebe_EydiSarbarg where  sal_jari=" & Val(sal_as) & " and  mah_jari=" & Val(mah) & ") ", DataType.DataTable)
                                If dt.Rows.Count > 0 Then
                                    DataGridView1.Rows(mah - 1).Cells(column_count).Value = Val(DataGridView1.Rows(mah - 1).Cells(column_count).Value.ToString) + Val(dt.Rows(0)(0).ToString)

                                    sum = sum + Val(dt.Rows(0)(0).ToString)
                                End If

                            End If

                        Next

                    Case Else
                        ' Single-month branch: same three query shapes as above, with the month
                        ' taken from the c1 index.
                        If Trim(DataGridView1.Columns(column_count).HeaderText.ToString) = "عیدی و پاداش" And (where_name_a = "" Or Trim(G_Frm_M_gozaresh_Hogog2.t4.Text) = "عیدی و پاداش") Then

                            dt = objDbfunctions.FunQry(" select sum(KhalasPay) from p_M_Mohasebe_Eydi where     code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and Id in(select Id from p_M_Mohasebe_EydiSarbarg where  sal_jari=" & Val(sal_as) & " and  mah_jari=" & Val(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex) & ") ", DataType.DataTable)

                        ElseIf (Trim(DataGridView1.Columns(column_count).Name.ToString) = "sum_moavage" Or Trim(DataGridView1.Columns(column_count).Name.ToString) = "sum_moavage_k") Then


                            dt = objDbfunctions.FunQry(" select sum(magdar) from p_M_Mohasebe_Hogog where name_amalkar=N'" & Trim(DataGridView1.Columns(column_count).HeaderText.ToString) & "' " & where_name_a & "  and code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and    sal_jari=" & Val(sal_as) & "  and  mah_jari=" & Val(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex) & "     and noe_amalkar = '" & Trim(DataGridView1.Columns(column_count).Name.ToString) & "'", DataType.DataTable)
                        Else
                            dt = objDbfunctions.FunQry(" select sum(magdar) from p_M_Mohasebe_Hogog where name_amalkar=N'" & Trim(DataGridView1.Columns(column_count).HeaderText.ToString) & "' " & where_name_a & " and code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  noe_amalkar like '" & Mid(Trim(DataGridView1.Columns(column_count).Name.ToString), 1, 1) & "%' and sal_jari=" & Val(sal_as) & " and  mah_jari=" & Val(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex) & " ", DataType.DataTable)
                        End If

                        ' Row 0 is the only data row in single-month mode; row 1 is the totals
                        ' row.
                        If dt.Rows.Count > 0 Then
                            DataGridView1.Rows(0).Cells(column_count).Value = Val(dt.Rows(0)(0).ToString)
                            sum = sum + Val(dt.Rows(0)(0).ToString)
                        End If

                        ' Same top-up as in the twelve-month branch, applied to row 0.
                        If (Trim(DataGridView1.Columns(column_count).HeaderText.ToString) = "جمع مزایا" Or Trim(DataGridView1.Columns(column_count).HeaderText.ToString) = "خالص پرداختی") Then
                            dt = objDbfunctions.FunQry(" select sum(KhalasPay) from p_M_Mohasebe_Eydi where     code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and Id in(select Id from p_M_Mohasebe_EydiSarbarg where  sal_jari=" & Val(sal_as) & " and  mah_jari=" & Val(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex) & ") ", DataType.DataTable)
                            If dt.Rows.Count > 0 Then
                                DataGridView1.Rows(0).Cells(column_count).Value = Val(DataGridView1.Rows(0).Cells(column_count).Value.ToString) + Val(dt.Rows(0)(0).ToString)

                                sum = sum + Val(dt.Rows(0)(0).ToString)
                            End If

                        End If

                End Select

                ' The totals row gets the running sum of the column, including any
                ' p_M_Mohasebe_Eydi top-ups.
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(column_count).Value = sum
                ' A zero total hides the column. Columns are never re-shown, so a refill that
                ' later yields non-zero amounts still leaves them hidden until frm_lode_aval
                ' rebuilds the layout.
                If sum = 0 Then
                    DataGridView1.Columns(column_count).Visible = False

                End If
            Next

            ' Clears the visible selection and shades the totals row. An error here, for example
            ' when there is no current row, is ignored.
            Try
                DataGridView1.CurrentRow.Selected = False
                DataGridView1.Rows(DataGridView1.Rows.Count - 1).DefaultCellStyle.BackColor = SystemColors.InactiveCaptionText
            Catch ex As Exception

            End Try
        End If



    End Sub

    ''' <summary>
    ''' Shows SplashScreen1 modally in mode 1, then disposes it.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        SplashScreen1.noe = 1
        SplashScreen1.ShowDialog()
        SplashScreen1.Dispose()
    End Sub

    ''' <summary>
    ''' Renders the summary report. It collects the quantity names for the person and year, turns
    ''' each grid row into strings, and binds them into report fields. Visible columns are spread
    ''' round-robin over three benefit fields, three deduction fields and two commitment fields, and
    ''' the four sum columns are joined into one field. Data rows with any positive amount go to the
    ''' "hogog" table. The totals row becomes the jam_ parameters, and signatories come from
    ''' amzakonadegan.
    ''' </summary>
    Public Sub print()
        Dim str_jam_hame_moavagh As String
        Dim mazaya1, mazaya2, mazaya3, kosorat1, kosorat2, kosorat3 As String
        Dim taahodat1, taahodat2 As String
        Dim jam_mazaya1, jam_mazaya2, jam_mazaya3, jam_kosorat1, jam_kosorat2, jam_kosorat3, jam_taahodat1, jam_taahodat2, jam_karkard, jam_kol As String
        Dim sum_row_EydiPay As Double
        sum_row_EydiPay = 0
        mazaya1 = ""
        mazaya2 = ""
        mazaya3 = ""
        kosorat1 = ""
        kosorat2 = ""
        kosorat3 = ""
        taahodat1 = ""
        taahodat2 = ""

        ' Round-robin cursors for the benefit, deduction and commitment fields. They are reset to
        ' 1 for every row so each row's values line up under the same headers.
        Dim number_row_m, number_row_k, number_row_t As Integer
        number_row_m = 1
        number_row_k = 1
        number_row_t = 1
        jam_karkard = ""
        ' Report data set; only its "hogog" table is filled here.
        Dim Ds As New DataSet1
        ' One row per quantity name found for the person. Only column 0 is read later.
        Dim etelaate_mahane_dt As New DataTable
        etelaate_mahane_dt.Columns.Add("name")
        etelaate_mahane_dt.Columns.Add("noe")

        ' Both query branches below read the person from t2 and the year from t1.
        If DataGridView1.Rows.Count > 0 Then
            Dim dt_tek As New DataTable
            Dim dt_rep As New DataTable
            Dim where_name_a_rep, select_where_name_amal, name_field_select_where_name_amal As String
            where_name_a_rep = ""
            name_field_select_where_name_amal = "a"

            ' A name filter in t4 narrows the quantity names to that name. It also controls
            ' whether the fixed literal row is appended below: the marker stays "a" when there is
            ' no filter or the filter equals that literal, and becomes " b " otherwise.
            If G_Frm_M_gozaresh_Hogog2.t4.Text <> "" Then
                where_name_a_rep = " and  name_amalkar = N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t4.Text)) & "' "
                select_where_name_amal = Trim(G_Frm_M_gozaresh_Hogog2.t4.Text)
                If Trim(G_Frm_M_gozaresh_Hogog2.t4.Text) <> "کارکرد موثر" Then
                    name_field_select_where_name_amal = " b "
                End If
            End If
            If G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex = 0 Then

                ' For all months, this lists the distinct names for the person and year. The UNION
                ' adds the fixed literal row only when the marker is "a": 'a'='a' holds, while
                ' 'a'=' b ' does not. The literal comes back once, because UNION removes
                ' duplicates, and only if the table has any rows at all.
                dt_tek = objDbfunctions.FunQry(" SELECT distinct name_amalkar from p_karkad_in_etalaat_mahane  where   code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog2.t1.Text) & where_name_a_rep & " union select 'کارکرد موثر'  from  p_karkad_in_etalaat_mahane   where 'a'='" & name_field_select_where_name_amal & "'", DataType.DataTable)
                ' code_estakhdam values of the person's payroll rows for the same year.
                dt_rep = objDbfunctions.FunQry("select  code_estakhdam from p_M_Mohasebe_Hogog where code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog2.t1.Text) & "  ", DataType.DataTable)
            Else


                dt_tek = objDbfunctions.FunQry(" SELECT distinct name_amalkar from p_karkad_in_etalaat_mahane  where   code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog2.t1.Text) & "  and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex) & where_name_a_rep & " union select 'کارکرد موثر' from p_karkad_in_etalaat_mahane where 'a'='" & name_field_select_where_name_amal & "'", DataType.DataTable)
                dt_rep = objDbfunctions.FunQry("select  code_estakhdam from p_M_Mohasebe_Hogog where code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog2.t1.Text) & "  and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex) & " ", DataType.DataTable)
            End If


            ' If dt_rep is empty or the filter can't be applied to dt_tek, the exception is
            ' swallowed and the view keeps every row.
            Try
                dt_tek.DefaultView.RowFilter = " code_estakhdam='" & Val(dt_rep.Rows(0)(0).ToString) & "' "
            Catch ex As Exception

            End Try

            ' Each name is appended to jam_karkard (newline-separated, shown as the karkard
            ' parameter) and to etelaate_mahane_dt, which drives the per-row quantity lookups.
            If dt_tek.DefaultView.Count > 0 Then
                For j = 0 To dt_tek.DefaultView.Count - 1
                    Dim dt_etelaat As New DataTable

                    ' The first name starts the text; later names are appended after a line break.
                    If jam_karkard = "" Then
                        jam_karkard = Trim(dt_tek.DefaultView.Item(j)(0).ToString)
                    Else
                        jam_karkard = jam_karkard & vbCrLf & Trim(dt_tek.DefaultView.Item(j)(0).ToString)
                    End If
                    etelaate_mahane_dt.Rows.Add(Trim(dt_tek.DefaultView.Item(j)(0).ToString), "")
                Next
            End If
        End If

        ' A new report instance on every call; it goes through seting before the data is bound.
        Dim ra As New rep_mohasebe_hogog_shakhs

        ' Called before the data source and parameters are set.
        seting(ra)

        jam_mazaya1 = ""
        jam_mazaya2 = ""
        jam_mazaya3 = ""
        jam_kosorat1 = ""
        jam_kosorat2 = ""
        jam_kosorat3 = ""
        jam_taahodat1 = ""
        jam_taahodat2 = ""
        jam_kol = ""
        str_jam_hame_moavagh = ""
        ' Needs at least one data row plus the totals row, and more columns than the month label
        ' plus one data column.
        If (DataGridView1.Rows.Count > 1) And DataGridView1.Columns.Count > 2 Then
            For i = 0 To DataGridView1.Rows.Count - 1


                Dim code_p, dt_hogog_pay, dt_hogog_mazaya, mablgh_mostamar, mablagh_mazaya1, mablagh_mazaya2, mablagh_mazaya3, mablagh_kosorat1, mablagh_kosorat2, mablagh_kosorat3, mablagh_taahodat1, mablagh_taahodat2 As String
                Dim sum_row_kol As Double
                sum_row_kol = 0
                code_p = ""
                dt_hogog_pay = ""
                mablgh_mostamar = ""
                mablagh_mazaya1 = ""
                mablagh_mazaya2 = ""
                mablagh_mazaya3 = ""
                mablagh_kosorat1 = ""
                mablagh_kosorat2 = ""
                mablagh_kosorat3 = ""
                mablagh_taahodat1 = ""
                mablagh_taahodat2 = ""
                dt_hogog_mazaya = ""


                ' Cell 0 (the month label) and cell 1 (the first generated column) become the
                ' first two values of this row in the "hogog" table.
                code_p = Trim(DataGridView1.Rows(i).Cells(0).Value.ToString)
                dt_hogog_pay = Trim(DataGridView1.Rows(i).Cells(1).Value.ToString)
                ' Resetting the cursors here means the n-th visible benefit column always lands in
                ' the same field for every row.
                number_row_m = 1
                number_row_k = 1
                number_row_t = 1
                mablgh_mostamar = ""
                str_jam_hame_moavagh = ""

                ' Builds mablgh_mostamar for this row's month, one line per quantity name. It also
                ' rebuilds str_jam_hame_moavagh over the whole range; that string is reset per
                ' row, so only the totals row's pass survives.
                If etelaate_mahane_dt.Rows.Count > 0 Then

                    Dim dt_karkard_etelaat_mahane As New DataTable
                    Dim dt_karkard_etelaat_mahane_sum As New DataTable
                    ' One pass per quantity name.
                    For j = 0 To etelaate_mahane_dt.Rows.Count - 1
                        Dim mostamar_number_mah, mostamar_number_sa, mostamar_number_da As Integer
                        Dim mablgh_mostamar_etelaate_mahane As String
                        mostamar_number_mah = 0
                        mostamar_number_sa = 0
                        mostamar_number_da = 0
                        mablgh_mostamar_etelaate_mahane = ""
                        mablgh_mostamar_etelaate_mahane = "0"

                        ' Both range conditions are bounded by the same year and the month number
                        ' of this row's label, so the query selects that single month. Names are
                        ' matched with LIKE '%name%' and noe with LIKE '%k%'.
                        dt_karkard_etelaat_mahane = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and ((sal_jari>" & Val(G_Frm_M_gozaresh_Hogog2.t1.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog2.t1.Text) & " and mah_jari>=" & Val(set_shomare_mah(Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))) & "))" & _
                                            " and (sal_jari<" & Val(G_Frm_M_gozaresh_Hogog2.t1.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog2.t1.Text) & " and mah_jari<=" & Val(set_shomare_mah(Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))) & "))) and    name like N'%" & Trim(etelaate_mahane_dt.Rows(j)(0).ToString) & "%' and noe like N'%k%'", DataType.DataTable)

                        ' With no rows, the name gets "0" instead (the Else branch), except for
                        ' the fixed literal.
                        If dt_karkard_etelaat_mahane.Rows.Count > 0 Then
                            For k = 0 To dt_karkard_etelaat_mahane.Rows.Count - 1
                                ' Rows are classified by which literal their name contains. The
                                ' first two literals fill the count slot, the third the hour slot
                                ' and the fourth the minute slot. A later matching row overwrites
                                ' an earlier one.
                                If InStr(dt_karkard_etelaat_mahane.Rows(k)(0).ToString, "روز") Then

                                    mostamar_number_mah = Val(dt_karkard_etelaat_mahane.Rows(k)(1).ToString)

                                End If

                                If InStr(dt_karkard_etelaat_mahane.Rows(k)(0).ToString, "مورد") Then
                                    mostamar_number_mah = Val(dt_karkard_etelaat_mahane.Rows(k)(1).ToString)

                                End If

                                ' Hour and minute slots are kept apart so they can be printed as
                                ' "h : m".
                                If InStr(dt_karkard_etelaat_mahane.Rows(k)(0).ToString, "ساعت") Then
                                    mostamar_number_sa = Val(dt_karkard_etelaat_mahane.Rows(k)(1).ToString)

                                End If

                                If InStr(dt_karkard_etelaat_mahane.Rows(k)(0).ToString, "دقیقه") Then
                                    mostamar_number_da = Val(dt_karkard_etelaat_mahane.Rows(k)(1).ToString)

                                End If
                            Next

                            ' Formatting rule: with count 12, hours 3 and minutes 45 the text is
                            ' "12 _ 3 : 45". With count 0 and hours 2 it is "2 : 0". With only
                            ' count 8 it is "8". All zeros keep the preset "0".
                            If mostamar_number_mah > 0 And (mostamar_number_sa > 0 Or mostamar_number_da > 0) Then
                                mablgh_mostamar_etelaate_mahane = mostamar_number_mah.ToString & " _ " & mostamar_number_sa.ToString & " : " & mostamar_number_da.ToString

                            End If
                            If mostamar_number_mah = 0 And (mostamar_number_sa > 0 Or mostamar_number_da > 0) Then
                                mablgh_mostamar_etelaate_mahane = mostamar_number_sa.ToString & " : " & mostamar_number_da.ToString
                            End If

                            If mostamar_number_mah > 0 And (mostamar_number_sa = 0 And mostamar_number_da = 0) Then
                                mablgh_mostamar_etelaate_mahane = mostamar_number_mah.ToString
                            End If
                            ' The fixed literal is left out here; its figure is appended from the
                            ' hidden grid column instead.
                            If Trim(etelaate_mahane_dt.Rows(j)(0).ToString) <> "کارکرد موثر" Then
                                If mablgh_mostamar = "" Then
                                    mablgh_mostamar = mablgh_mostamar_etelaate_mahane
                                Else
                                    mablgh_mostamar = mablgh_mostamar & vbCrLf & mablgh_mostamar_etelaate_mahane
                                End If
                            End If
                        Else
                            ' A name with no data still contributes a "0" line, so the lines keep
                            ' matching the names in jam_karkard.
                            If Trim(etelaate_mahane_dt.Rows(j)(0).ToString) <> "کارکرد موثر" Then
                                mablgh_mostamar_etelaate_mahane = "0"
                                If mablgh_mostamar = "" Then
                                    mablgh_mostamar = mablgh_mostamar_etelaate_mahane
                                Else
                                    mablgh_mostamar = mablgh_mostamar & vbCrLf & mablgh_mostamar_etelaate_mahane
                                End If
                            End If
                        End If

                        ' Same lookup, summed per name across the whole shown range: from the
                        ' month of row 0 to the month of the last data row (Rows.Count - 2). The
                        ' result feeds str_jam_hame_moavagh, which becomes the jam_karkard
                        ' parameter.
                        dt_karkard_etelaat_mahane_sum = objDbfunctions.FunQry(" select name,sum(magdar) from p_Ev_Etelaate_Mahane where  code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and ((sal_jari>" & Val(G_Frm_M_gozaresh_Hogog2.t1.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog2.t1.Text) & " and mah_jari>=" & Val(set_shomare_mah(Trim(DataGridView1.Rows(0).Cells(0).Value.ToString))) & "))" & _
                                            " and (sal_jari<" & Val(G_Frm_M_gozaresh_Hogog2.t1.Text) & " or (sal_jari=" & Val(G_Frm_M_gozaresh_Hogog2.t1.Text) & " and mah_jari<=" & Val(set_shomare_mah(Trim(DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(0).Value.ToString))) & "))) and    name like N'%" & Trim(etelaate_mahane_dt.Rows(j)(0).ToString) & "%' and noe like N'%k%' group by name", DataType.DataTable)

                        ' Counters are reset because they still hold this row's single-month
                        ' values.
                        mostamar_number_mah = 0
                        mostamar_number_sa = 0
                        mostamar_number_da = 0

                        mablgh_mostamar_etelaate_mahane = "0"
                        ' An empty sum still adds a "0" line (except for the fixed literal) and
                        ' skips the formatting below through Continue For.
                        If dt_karkard_etelaat_mahane_sum.Rows.Count > 0 Then
                            For k_2 = 0 To dt_karkard_etelaat_mahane_sum.Rows.Count - 1
                                If InStr(dt_karkard_etelaat_mahane_sum.Rows(k_2)(0).ToString, "روز") Then

                                    mostamar_number_mah = Val(dt_karkard_etelaat_mahane_sum.Rows(k_2)(1).ToString)

                                End If

                                If InStr(dt_karkard_etelaat_mahane_sum.Rows(k_2)(0).ToString, "مورد") Then
                                    mostamar_number_mah = Val(dt_karkard_etelaat_mahane_sum.Rows(k_2)(1).ToString)

                                End If
                                If InStr(dt_karkard_etelaat_mahane_sum.Rows(k_2)(0).ToString, "ساعت") Then
                                    mostamar_number_sa = Val(dt_karkard_etelaat_mahane_sum.Rows(k_2)(1).ToString)

                                End If

                                If InStr(dt_karkard_etelaat_mahane_sum.Rows(k_2)(0).ToString, "دقیقه") Then
                                    mostamar_number_da = Val(dt_karkard_etelaat_mahane_sum.Rows(k_2)(1).ToString)

                                End If

                            Next
                        Else
                            ' Keeps one line per name in the range text even when nothing was
                            ' recorded.
                            If Trim(etelaate_mahane_dt.Rows(j)(0).ToString) <> "کارکرد موثر" Then
                                mablgh_mostamar_etelaate_mahane = "0"
                                If str_jam_hame_moavagh = "" Then
                                    str_jam_hame_moavagh = mablgh_mostamar_etelaate_mahane
                                Else
                                    str_jam_hame_moavagh = str_jam_hame_moavagh & vbCrLf & mablgh_mostamar_etelaate_mahane
                                End If
                            End If

                            ' Skips the formatting steps for this name because there is nothing to
                            ' format.
                            Continue For
                        End If


                        ' Same formatting rule as the per-month text above, applied to the summed
                        ' values.
                        If mostamar_number_mah > 0 And (mostamar_number_sa > 0 Or mostamar_number_da > 0) Then
                            mablgh_mostamar_etelaate_mahane = mostamar_number_mah.ToString & " _ " & mostamar_number_sa.ToString & " : " & mostamar_number_da.ToString

                        End If
                        If mostamar_number_mah = 0 And (mostamar_number_sa > 0 Or mostamar_number_da > 0) Then
                            mablgh_mostamar_etelaate_mahane = mostamar_number_sa.ToString & " : " & mostamar_number_da.ToString
                        End If

                        If mostamar_number_mah > 0 And (mostamar_number_sa = 0 And mostamar_number_da = 0) Then
                            mablgh_mostamar_etelaate_mahane = mostamar_number_mah.ToString
                        End If
                        ' The fixed literal is again left out; its range figure comes from
                        ' sum_row_EydiPay after the loop.
                        If Trim(etelaate_mahane_dt.Rows(j)(0).ToString) <> "کارکرد موثر" Then
                            If str_jam_hame_moavagh = "" Then
                                str_jam_hame_moavagh = mablgh_mostamar_etelaate_mahane
                            Else
                                str_jam_hame_moavagh = str_jam_hame_moavagh & vbCrLf & mablgh_mostamar_etelaate_mahane
                            End If
                        End If

                    Next
                End If

                Try

                    ' An empty string means no quantity names were found, so the hidden column's
                    ' value becomes the only line.
                    If mablgh_mostamar = "" Then
                        Dim temp_jam As Double
                        temp_jam = Val(CDec(Replace(Trim(DataGridView1.Rows(i).Cells(column_karkard_moaser).Value.ToString), ",", "")))
                        mablgh_mostamar = temp_jam.ToString
                    Else
                        Dim temp_jam As Double

                        temp_jam = Val(CDec(Replace(Trim(DataGridView1.Rows(i).Cells(column_karkard_moaser).Value.ToString), ",", "")))

                        mablgh_mostamar = mablgh_mostamar & vbCrLf & temp_jam.ToString
                    End If
                Catch ex As Exception

                End Try

                ' Sums the hidden column over data rows only; the totals row is excluded. The
                ' result is appended to the range text after the loop.
                If i <> DataGridView1.Rows.Count - 1 AndAlso column_karkard_moaser <> "" Then
                    sum_row_EydiPay = sum_row_EydiPay + Val(CDec(Replace(Trim(DataGridView1.Rows(i).Cells(column_karkard_moaser).Value.ToString), ",", "")))
                End If
                ' Column 0 (the month label) is skipped.
                For j = 1 To DataGridView1.Columns.Count - 1
                    Dim mablgh As String = ""
                    Try
                        ' The custom pattern inserts thousands separators and no decimals; for
                        ' example, 1234567 becomes "1,234,567". A zero formats to an empty string
                        ' with this pattern, which the next check turns into "0". An empty or
                        ' non-numeric cell makes CDec throw, giving "0".
                        mablgh = Format(Val(CDec(Replace(Trim(DataGridView1.Rows(i).Cells(j).Value.ToString), ",", ""))), "###,###,###,###,###,###,###,###")
                    Catch ex As Exception
                        mablgh = "0"
                    End Try
                    ' Val stops at the first comma, so this is only true for "", "0" or text that
                    ' doesn't start with a digit, which normalises empty results to "0".
                    If Val(mablgh) = 0 Then
                        mablgh = "0"
                    End If
                    ' Marks that the row has at least one positive amount. Rows left unmarked are
                    ' not added to the "hogog" table.
                    If mablgh > 0 Then
                        sum_row_kol = 1
                    End If

                    ' Only visible columns are placed in the benefit, deduction and commitment
                    ' fields. Visibility is per column, so every row places the same set and the
                    ' values stay aligned with their headers.
                    If DataGridView1.Columns(j).Visible Then
                        ' Groups by the first letter of the column name. "M", "s", "o", "v" and
                        ' "m" share one branch that then splits by exact name, and "t" goes to
                        ' commitments.
                        Select Case Mid(Trim(DataGridView1.Columns(j).Name), 1, 1)
                            Case "M", "s", "o", "v", "m"
                                ' Benefits are the "M" columns plus sum_moavage. The hidden
                                ' literal column is excluded here and would be skipped anyway
                                ' because it is hidden.
                                If Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "M" Or Trim(DataGridView1.Columns(j).Name) = "sum_moavage" Then
                                    If Trim(DataGridView1.Columns(j).HeaderText) <> "کارکرد موثر" Then
                                        ' The cursor cycles 1→2→3→1. With five visible benefit
                                        ' columns A to E, field 1 gets A and D, field 2 gets B and
                                        ' E, and field 3 gets C, each joined by line breaks.
                                        Select Case number_row_m
                                            Case 1
                                                If i = 1 Then
                                                    If mazaya1 = "" Then
                                                        mazaya1 = Trim(DataGridView1.Columns(j).HeaderText)
                                                    Else
                                                        mazaya1 = mazaya1 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                                    End If
                                                End If
                                                If mablagh_mazaya1 = "" Then
                                                    mablagh_mazaya1 = mablgh
                                                Else
                                                    mablagh_mazaya1 = mablagh_mazaya1 & vbCrLf & mablgh
                                                End If
                                                number_row_m = 2

                                            Case 2
                                                If i = 1 Then
                                                    If mazaya2 = "" Then
                                                        mazaya2 = Trim(DataGridView1.Columns(j).HeaderText)
                                                    Else
                                                        mazaya2 = mazaya2 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                                    End If
                                                End If
                                                If mablagh_mazaya2 = "" Then
                                                    mablagh_mazaya2 = mablgh
                                                Else
                                                    mablagh_mazaya2 = mablagh_mazaya2 & vbCrLf & mablgh
                                                End If
                                                number_row_m = 3

                                            Case 3
                                                If i = 1 Then
                                                    If mazaya3 = "" Then
                                                        mazaya3 = Trim(DataGridView1.Columns(j).HeaderText)
                                                    Else
                                                        mazaya3 = mazaya3 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                                    End If
                                                End If
                                                If mablagh_mazaya3 = "" Then
                                                    mablagh_mazaya3 = mablgh
                                                Else
                                                    mablagh_mazaya3 = mablagh_mazaya3 & vbCrLf & mablgh
                                                End If
                                                number_row_m = 1

                                        End Select
                                    End If
                                ElseIf Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "o" Or Mid(Trim(DataGridView1.Columns(j).Name), 1, 1) = "v" Or Trim(DataGridView1.Columns(j).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(j).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(j).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(j).Name) = "sum_moavage_k" Then
                                    ' Deductions are the "o" and "v" columns plus the four fixed
                                    ' tax, first-month and arrears columns named in the condition
                                    ' above. They cycle over three fields in the same way as
                                    ' benefits.
                                    Select Case number_row_k
                                        Case 1
                                            If i = 1 Then
                                                If kosorat1 = "" Then
                                                    kosorat1 = Trim(DataGridView1.Columns(j).HeaderText)
                                                Else
                                                    kosorat1 = kosorat1 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                                End If
                                            End If
                                            If mablagh_kosorat1 = "" Then
                                                mablagh_kosorat1 = mablgh
                                            Else
                                                mablagh_kosorat1 = mablagh_kosorat1 & vbCrLf & mablgh
                                            End If
                                            number_row_k = 2

                                        Case 2
                                            If i = 1 Then
                                                If kosorat2 = "" Then
                                                    kosorat2 = Trim(DataGridView1.Columns(j).HeaderText)
                                                Else
                                                    kosorat2 = kosorat2 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                                End If
                                            End If
                                            If mablagh_kosorat2 = "" Then
                                                mablagh_kosorat2 = mablgh
                                            Else
                                                mablagh_kosorat2 = mablagh_kosorat2 & vbCrLf & mablgh
                                            End If
                                            number_row_k = 3

                                        Case 3
                                            If i = 1 Then
                                                If kosorat3 = "" Then
                                                    kosorat3 = Trim(DataGridView1.Columns(j).HeaderText)
                                                Else
                                                    kosorat3 = kosorat3 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                                End If
                                            End If
                                            If mablagh_kosorat3 = "" Then
                                                mablagh_kosorat3 = mablgh
                                            Else
                                                mablagh_kosorat3 = mablagh_kosorat3 & vbCrLf & mablgh
                                            End If
                                            number_row_k = 1
                                    End Select
                                End If

                            ' Commitment columns alternate between two fields: the 1st, 3rd and so
                            ' on go to field 1, and the 2nd, 4th and so on to field 2.
                            Case "t"
                                ' Headers are captured only while i = 1. Row 1 always exists
                                ' because at least two rows are required, and it is the totals row
                                ' in single-month mode.
                                Select Case number_row_t
                                    Case 1
                                        If i = 1 Then
                                            If taahodat1 = "" Then
                                                taahodat1 = Trim(DataGridView1.Columns(j).HeaderText)
                                            Else
                                                taahodat1 = taahodat1 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                            End If
                                        End If
                                        If mablagh_taahodat1 = "" Then
                                            mablagh_taahodat1 = mablgh
                                        Else
                                            mablagh_taahodat1 = mablagh_taahodat1 & vbCrLf & mablgh
                                        End If
                                        number_row_t = 2

                                    Case 2
                                        If i = 1 Then
                                            If taahodat2 = "" Then
                                                taahodat2 = Trim(DataGridView1.Columns(j).HeaderText)
                                            Else
                                                taahodat2 = taahodat2 & vbCrLf & Trim(DataGridView1.Columns(j).HeaderText)
                                            End If
                                        End If
                                        If mablagh_taahodat2 = "" Then
                                            mablagh_taahodat2 = mablgh
                                        Else
                                            mablagh_taahodat2 = mablagh_taahodat2 & vbCrLf & mablgh
                                        End If
                                        number_row_t = 1
                                End Select
                        End Select
                    End If

                    ' The four sum columns are collected whether visible or not, in column order,
                    ' separated by blank lines; for example, "7,000,000", "", "1,200,000", "",
                    ' "0", "", "5,800,000".
                    If Trim(DataGridView1.Columns(j).Name) = "sum_mazaya" Or Trim(DataGridView1.Columns(j).Name) = "sum_kosorat" Or Trim(DataGridView1.Columns(j).Name) = "sum_tahodatt" Or Trim(DataGridView1.Columns(j).Name) = "sum_daryafti" Then
                        If dt_hogog_mazaya = "" Then
                            dt_hogog_mazaya = mablgh
                        Else
                            dt_hogog_mazaya = dt_hogog_mazaya & vbCrLf & vbCrLf & mablgh
                        End If

                    End If

                Next
                ' Data rows with some positive amount become rows of the "hogog" table. The values
                ' are positional and must match that table's column order; the last value is the
                ' row index.
                If i <> DataGridView1.Rows.Count - 1 Then
                    If sum_row_kol > 0 Then
                        Ds.Tables("hogog").Rows.Add(code_p, dt_hogog_pay, mablgh_mostamar, mablagh_mazaya1, mablagh_mazaya2, mablagh_mazaya3, mablagh_kosorat1, mablagh_kosorat2, mablagh_kosorat3, mablagh_taahodat1, mablagh_taahodat2, dt_hogog_mazaya, i)
                    End If
                Else
                    ' The totals row's strings become the jam_ parameters instead of a table row.
                    jam_mazaya1 = mablagh_mazaya1
                    jam_mazaya2 = mablagh_mazaya2
                    jam_mazaya3 = mablagh_mazaya3
                    jam_kosorat1 = mablagh_kosorat1
                    jam_kosorat2 = mablagh_kosorat2
                    jam_kosorat3 = mablagh_kosorat3
                    jam_taahodat1 = mablagh_taahodat1
                    jam_taahodat2 = mablagh_taahodat2
                    jam_kol = dt_hogog_mazaya

                End If

            Next
        End If
        ' Appends the summed hidden-column figure to the range text when positive. Any error in
        ' this step is ignored.
        Try
            str_jam_hame_moavagh = Trim(str_jam_hame_moavagh)

            ' A zero or negative sum adds nothing to the range text.
            If sum_row_EydiPay > 0 Then
                If str_jam_hame_moavagh = "" Then
                    str_jam_hame_moavagh = sum_row_EydiPay.ToString
                Else
                    str_jam_hame_moavagh = str_jam_hame_moavagh & vbCrLf & sum_row_EydiPay.ToString
                End If
            End If

        Catch ex As Exception

        End Try



        ' Binds the data before the parameters are set.
        ra.SetDataSource(Ds)
        Dim mah_1 As String = ""
        Dim mah_2 As String = ""
        Dim mah_3 As String = ""
        Dim name_mah_1 As String = ""
        Dim name_mah_2 As String = ""
        Dim name_mah_3 As String = ""
        Dim dt_amzakon As New DataTable
        Dim date_roze_hesab As String
        ' The value built from t1 and c1 is replaced on the next statement by set_data.date_roze,
        ' so signatories are looked up for that date.
        date_roze_hesab = Trim(G_Frm_M_gozaresh_Hogog2.t1.Text) & "/" & DateFunction.set_mah(Val(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex)).ToString & "/01"
        date_roze_hesab = set_data.date_roze

        ' Finds the signatory of the first ordinal whose date_as to date_ta range contains the
        ' date, comparing the dates as text. Only the first row's semat and name are used, and
        ' both stay empty when none is found.
        dt_amzakon = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date_roze_hesab & "' and date_ta>='" & date_roze_hesab & "' and amzakonade=N'اول'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)

        If dt_amzakon.Rows.Count > 0 Then
            mah_1 = Trim(dt_amzakon.Rows(0)(0).ToString)
            name_mah_1 = Trim(dt_amzakon.Rows(0)(1).ToString)
        End If

        ' Same lookup for the second signatory slot.
        dt_amzakon = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date_roze_hesab & "' and date_ta>='" & date_roze_hesab & "' and amzakonade=N'دوم'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)

        If dt_amzakon.Rows.Count > 0 Then
            mah_2 = Trim(dt_amzakon.Rows(0)(0).ToString)
            name_mah_2 = Trim(dt_amzakon.Rows(0)(1).ToString)

        End If
        ' Same lookup for the third signatory slot.
        dt_amzakon = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date_roze_hesab & "' and date_ta>='" & date_roze_hesab & "' and amzakonade=N'سوم'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)

        If dt_amzakon.Rows.Count > 0 Then
            mah_3 = Trim(dt_amzakon.Rows(0)(0).ToString)
            name_mah_3 = Trim(dt_amzakon.Rows(0)(1).ToString)

        End If

        ' The samat and name parameter pairs are filled from the three signatory lookups, in
        ' order.
        ra.SetParameterValue("samat1", mah_1)
        ra.SetParameterValue("name1", name_mah_1)
        ra.SetParameterValue("samat2", mah_2)
        ra.SetParameterValue("name2", name_mah_2)
        ra.SetParameterValue("samat3", mah_3)
        ra.SetParameterValue("name3", name_mah_3)

        ' The code_sh and name_sh parameters are read from t2 and t3 of G_Frm_M_gozaresh_Hogog2,
        ' not from the module-level code_sh.
        ra.SetParameterValue("code_sh", Trim(G_Frm_M_gozaresh_Hogog2.t2.Text))
        ra.SetParameterValue("name_sh", Trim(G_Frm_M_gozaresh_Hogog2.t3.Text))

        ra.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog2.t1.Text))

        ' Index 0 prints a fixed literal for the month; any other index prints the month name for
        ' that index.
        If G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex = 0 Then
            ra.SetParameterValue("mah", "همه")
        Else
            ra.SetParameterValue("mah", set_name_mah(Trim(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex)))
        End If

        ra.SetParameterValue("shercat", Trim(set_data.name_shercat))
        ' The print date is passed through tabdil, using the year, month and day of dRemoteDate.
        ra.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))

        ' Headers come from row 1 and amounts from the totals row. The jam_karkard parameter
        ' receives the range text built from the last row's pass.
        ra.SetParameterValue("karkard", jam_karkard)
        ra.SetParameterValue("mazaya1", mazaya1)
        ra.SetParameterValue("mazaya2", mazaya2)
        ra.SetParameterValue("mazaya3", mazaya3)
        ra.SetParameterValue("kosorat1", kosorat1)
        ra.SetParameterValue("kosorat2", kosorat2)
        ra.SetParameterValue("kosorat3", kosorat3)
        ra.SetParameterValue("taahodat1", taahodat1)
        ra.SetParameterValue("taahodat2", taahodat2)
        ra.SetParameterValue("jam_mazaya1", jam_mazaya1)
        ra.SetParameterValue("jam_mazaya2", jam_mazaya2)
        ra.SetParameterValue("jam_mazaya3", jam_mazaya3)
        ra.SetParameterValue("jam_kosorat1", jam_kosorat1)
        ra.SetParameterValue("jam_kosorat2", jam_kosorat2)
        ra.SetParameterValue("jam_kosorat3", jam_kosorat3)
        ra.SetParameterValue("jam_taahodat1", jam_taahodat1)
        ra.SetParameterValue("jam_taahodat2", jam_taahodat2)
        ' Receives str_jam_hame_moavagh, not the jam_karkard local, which went to the karkard
        ' parameter above.
        ra.SetParameterValue("jam_karkard", str_jam_hame_moavagh)
        ra.SetParameterValue("jam_kol", jam_kol)

        ' Shows the report modally, so print returns only after the viewer closes.
        Form_gozaresh.CrystalReportViewer1.ReportSource = ra
        Form_gozaresh.ShowDialog()

    End Sub

    ''' <summary>
    ''' Toolbar shortcut to the same summary report as F6.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        print()

    End Sub
    ''' <summary>
    ''' Builds a pay slip for grid row row_count with three parallel lists: quantities (dt),
    ''' benefits (dt_mazaya) and deductions (dt_kosorat). It zips them row by row into the
    ''' "fish_hogog" table. Then it sets the parameters, including the net amount in words and the
    ''' latest bank account. When noe is "taki" the slip is shown in the viewer; otherwise it is
    ''' sent straight to the printer.
    ''' </summary>
    Private Sub print_fish(ByVal row_count As Integer, ByVal noe As String)
        Dim ds As New DataSet1
        Dim dt As New DataTable
        dt.Columns.Add("name")
        dt.Columns.Add("noe")
        dt.Columns.Add("magdar")
        Dim khales As Decimal = 0
        If DataGridView1.Rows.Count > 0 Then
            Dim dt_temp As New DataTable
            ' Calls the karkard_Ev_Etelaate_Mahane stored procedure on the shared connection con,
            ' with the year text and the month index as text.
            Dim sda_rooz As New SqlClient.SqlDataAdapter("karkard_Ev_Etelaate_Mahane", con)
            sda_rooz.SelectCommand.CommandType = CommandType.StoredProcedure
            ' Add input parameter 
            sda_rooz.SelectCommand.Parameters.AddWithValue("@sal_rooz", Trim(G_Frm_M_gozaresh_Hogog2.t1.Text))
            sda_rooz.SelectCommand.Parameters.AddWithValue("@mah_rooz", Trim(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex))
            sda_rooz.Fill(dt_temp)
            ' Keeps rows whose code_estekhdam equals the numeric value of t4, whose olaviat is not
            ' '10', and which match the five code_ values.
            dt_temp.DefaultView.RowFilter = " code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog2.t4.Text) & "' and olaviat<>'10'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            If dt_temp.DefaultView.Count > 0 Then
                For mazaya = 0 To dt_temp.DefaultView.Count - 1
                    ' Columns 9 and 13 of the procedure's result are read by position, so a change
                    ' in the procedure's column order changes what the slip shows. The amount
                    ' starts at 0 and is filled below.
                    dt.Rows.Add(Trim(dt_temp.DefaultView.Item(mazaya)(9).ToString), Trim(dt_temp.DefaultView.Item(mazaya)(13).ToString), 0)
                Next
                ' Placeholder row for the fixed literal; its amount is copied from the matching
                ' grid column further down.
                dt.Rows.Add("کارکرد موثر", "", 0)

            End If
        End If
        ' A new slip report per call; it is closed and disposed at the end of the method.
        Dim rfh As New rep_fish_hogog
        seting(rfh)
        Dim dt_mazaya, dt_kosorat As New DataTable

        dt_mazaya.Columns.Add("name")
        dt_mazaya.Columns.Add("magdar", GetType(Decimal))
        dt_kosorat.Columns.Add("name")
        dt_kosorat.Columns.Add("magdar", GetType(Decimal))

        ' For each quantity name, looks up its single-month values and formats them with the same
        ' count, hour and minute rule as print.
        If dt.Rows.Count > 0 Then
            Dim dt_etelaat As New DataTable
            For j = 0 To dt.Rows.Count - 1
                Dim mostamar_number_mah, mostamar_number_sa, mostamar_number_da As Integer
                Dim mablgh_mostamar_etelaate_mahane As String
                mostamar_number_mah = 0
                mostamar_number_sa = 0
                mostamar_number_da = 0

                mablgh_mostamar_etelaate_mahane = ""
                ' Keyed on code_estakhdam = Val(t4), the year, the month index and the person in
                ' t2, with the same LIKE filters on name and noe.
                dt_etelaat = objDbfunctions.FunQry(" select name,magdar from p_Ev_Etelaate_Mahane where  code_estakhdam=" & Val(G_Frm_M_gozaresh_Hogog2.t4.Text) & " and sal_jari=" & Val(G_Frm_M_gozaresh_Hogog2.t1.Text) & " and mah_jari=" & Val(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex) & " and code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
                                            "   and name like N'%" & Trim(dt.Rows(j)(0).ToString) & "%' and noe like N'%k%'", DataType.DataTable)

                If dt_etelaat.Rows.Count > 0 Then
                    For k = 0 To dt_etelaat.Rows.Count - 1
                        ' Later matching rows overwrite earlier ones, as in print.
                        If InStr(dt_etelaat.Rows(k)(0).ToString, "روز") Then

                            mostamar_number_mah = Val(dt_etelaat.Rows(k)(1).ToString)

                        End If
                        If InStr(dt_etelaat.Rows(k)(0).ToString, "مورد") Then

                            mostamar_number_mah = Val(dt_etelaat.Rows(k)(1).ToString)

                        End If
                        If InStr(dt_etelaat.Rows(k)(0).ToString, "ساعت") Then
                            mostamar_number_sa = Val(dt_etelaat.Rows(k)(1).ToString)

                        End If

                        If InStr(dt_etelaat.Rows(k)(0).ToString, "دقیقه") Then
                            mostamar_number_da = Val(dt_etelaat.Rows(k)(1).ToString)

                        End If
                    Next
                End If



                ' With count 20 and minutes 30 the text is "20 _ 0 : 30". Unlike print, all zeros
                ' leave an empty string here.
                If mostamar_number_mah > 0 And (mostamar_number_sa > 0 Or mostamar_number_da > 0) Then
                    mablgh_mostamar_etelaate_mahane = mostamar_number_mah.ToString & " _ " & mostamar_number_sa.ToString & " : " & mostamar_number_da.ToString

                End If
                If mostamar_number_mah = 0 And (mostamar_number_sa > 0 Or mostamar_number_da > 0) Then
                    mablgh_mostamar_etelaate_mahane = mostamar_number_sa.ToString & " : " & mostamar_number_da.ToString
                End If

                If mostamar_number_mah > 0 And (mostamar_number_sa = 0 And mostamar_number_da = 0) Then
                    mablgh_mostamar_etelaate_mahane = mostamar_number_mah.ToString
                End If
                ' Column 2 of dt holds the formatted text in place of the initial 0.
                dt.Rows(j)(2) = mablgh_mostamar_etelaate_mahane

            Next
        End If

        ' Starts at column 2, so columns 0 and 1 are not read here. Only visible columns feed the
        ' lists, but the net amount below is read regardless of visibility.
        For column_number = 2 To DataGridView1.Columns.Count - 1
            If DataGridView1.Columns(column_number).Visible Then
                ' The four fixed tax, first-month and arrears columns go to deductions when their
                ' value is non-zero.
                If Trim(DataGridView1.Columns(column_number).Name) = "mablag_maliat" Or Trim(DataGridView1.Columns(column_number).Name) = "sum_mablag_maliat_gamli" Or Trim(DataGridView1.Columns(column_number).Name) = "mogarrymahaval" Or Trim(DataGridView1.Columns(column_number).Name) = "sum_moavage_k" Then
                    If Val(DataGridView1.Rows(row_count).Cells(column_number).Value.ToString) <> 0 Then
                        dt_kosorat.Rows.Add(Trim(DataGridView1.Columns(column_number).HeaderText), Val(DataGridView1.Rows(row_count).Cells(column_number).Value.ToString))
                    End If

                End If

                ' The benefit-side arrears column goes to benefits when non-zero.
                If Trim(DataGridView1.Columns(column_number).Name) = "sum_moavage" Then
                    If Val(DataGridView1.Rows(row_count).Cells(column_number).Value.ToString) <> 0 Then
                        dt_mazaya.Rows.Add(Trim(DataGridView1.Columns(column_number).HeaderText), Val(DataGridView1.Rows(row_count).Cells(column_number).Value.ToString))
                    End If

                End If


                ' "M" columns go to benefits, and "o" and "v" columns to deductions. "t" columns
                ' and the remaining fixed columns are not listed on the slip.
                Select Case Mid(Trim(DataGridView1.Columns(column_number).Name), 1, 1)
                    Case "M"


                        If Val(DataGridView1.Rows(row_count).Cells(column_number).Value.ToString) <> 0 Then


                            ' The fixed literal's column fills the quantity row of the same name
                            ' instead of the benefit list.
                            If Trim(DataGridView1.Columns(column_number).HeaderText) <> "کارکرد موثر" Then
                                dt_mazaya.Rows.Add(Trim(DataGridView1.Columns(column_number).HeaderText), Val(DataGridView1.Rows(row_count).Cells(column_number).Value.ToString))


                            Else
                                ' Overwrites column 2 of the placeholder row with the numeric
                                ' value from the grid.
                                If dt.Rows.Count > 0 Then
                                    For j_2 = 0 To dt.Rows.Count - 1
                                        If Trim(dt.Rows(j_2)(0).ToString) = "کارکرد موثر" Then
                                            dt.Rows(j_2)(2) = Val(DataGridView1.Rows(row_count).Cells(column_number).Value.ToString)

                                        End If

                                    Next

                                End If
                            End If
                        End If
                    ' A zero value adds no deduction line, so the list holds only non-zero items.
                    Case "o", "v"
                        If Val(DataGridView1.Rows(row_count).Cells(column_number).Value.ToString) <> 0 Then
                            dt_kosorat.Rows.Add(Trim(DataGridView1.Columns(column_number).HeaderText), Val(DataGridView1.Rows(row_count).Cells(column_number).Value.ToString))

                        End If

                End Select

            End If

            ' The net amount comes from sum_daryafti even when that column is hidden.
            If Trim(DataGridView1.Columns(column_number).Name) = "sum_daryafti" Then
                khales = Val(DataGridView1.Rows(row_count).Cells(column_number).Value.ToString)

            End If
        Next


        ' The slip needs as many rows as the longest of the three lists. For example, with 4
        ' quantities, 6 benefits and 3 deductions it gets 6 rows; rows 4 and 5 have blank quantity
        ' cells and rows 3 to 5 have blank deduction cells.
        Dim max As Integer = 0
        If dt.Rows.Count > 0 Then max = dt.Rows.Count
        If dt_mazaya.Rows.Count > max Then max = dt_mazaya.Rows.Count
        If dt_kosorat.Rows.Count > max Then max = dt_kosorat.Rows.Count

        ' With all three lists empty, the table stays empty and the report gets only its
        ' parameters.
        If max > 0 Then
        For j = 0 To max - 1

            ' Pre-fills blank rows (empty text and 0 amounts) so each list can then be written
            ' into its own column pair by index.
            ds.Tables("fish_hogog").Rows.Add("", "", "", 0, "", 0)
        Next

        ' Quantity names go to column 0 and their formatted values to column 1.
        If dt.Rows.Count > 0 Then

            For j = 0 To dt.Rows.Count - 1
                    ds.Tables("fish_hogog").Rows(j)(0) = dt.Rows(j)(0)
                    ds.Tables("fish_hogog").Rows(j)(1) = dt.Rows(j)(2)

                Next
        End If

        ' Benefit names and amounts go to columns 2 and 3.
        If dt_mazaya.Rows.Count > 0 Then

            For j = 0 To dt_mazaya.Rows.Count - 1
                    ds.Tables("fish_hogog").Rows(j)(2) = dt_mazaya.Rows(j)(0)
                    ds.Tables("fish_hogog").Rows(j)(3) = dt_mazaya.Rows(j)(1)

                Next
            End If
        ' Deduction names and amounts go to columns 4 and 5.
        If dt_kosorat.Rows.Count > 0 Then

            For j = 0 To dt_kosorat.Rows.Count - 1
                    ds.Tables("fish_hogog").Rows(j)(4) = dt_kosorat.Rows(j)(0)
                    ds.Tables("fish_hogog").Rows(j)(5) = dt_kosorat.Rows(j)(1)

                Next
        End If


        End If

        ' Data is bound before the parameters, as in print.
        rfh.SetDataSource(ds)
        rfh.SetParameterValue("sal", Trim(G_Frm_M_gozaresh_Hogog2.t1.Text))
        rfh.SetParameterValue("mah", Trim(set_name_mah(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex)))
        rfh.SetParameterValue("shercat", Trim(set_data.name_shercat))
        rfh.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        rfh.SetParameterValue("mablag_pardakhty", khales)
        Dim shmare_hesab As String = ""

        Dim dt_shmare_hesab As DataTable
        ' Takes the account number with the latest tarikh_ejra not after the first day of the
        ' selected month for this person and the code_ values. With year Y and month index 7, the
        ' bound is "Y/07/01", compared as text.
        dt_shmare_hesab = objDbfunctions.FunQry(" select shomare_hesab from p_ep_bank_show where tarikh_ejra<='" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t1.Text)) & "/" & set_mah(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex.ToString) & "/01'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and tarikh_ejra in ( select max(tarikh_ejra) from p_ep_bank_show where tarikh_ejra<='" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t1.Text)) & "/" & set_mah(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex.ToString) & "/01' and code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )and code_p=N'" & sql_text(Trim(G_Frm_M_gozaresh_Hogog2.t2.Text)) & "'", DataType.DataTable)

        If dt_shmare_hesab.Rows.Count > 0 Then
            shmare_hesab = Trim(dt_shmare_hesab.Rows(0)(0).ToString)
        End If
        Dim mablagh_pardakhty_with_horof As String = ""
        Try
            ' tabdel_harf receives the net amount as text. If it throws, the words parameter and
            ' the description text carry an empty string.
            mablagh_pardakhty_with_horof = tabdel_harf(khales.ToString)
        Catch ex As Exception

        End Try
        rfh.SetParameterValue("mablag_pardakhty_ba_horof", mablagh_pardakhty_with_horof)

        ' The description sentence combines fixed text, the amount in words, the month name, the
        ' year and the account number.
        rfh.SetParameterValue("sharh", "مبلغ " & mablagh_pardakhty_with_horof & " حقوق مزایای ماه " & set_name_mah(Val(G_Frm_M_gozaresh_Hogog2.c1.SelectedIndex)) & " سال" & Trim(G_Frm_M_gozaresh_Hogog2.t1.Text) & "به شماره حساب" & shmare_hesab & " واریز شد")
        rfh.SetParameterValue("code_p", Trim(G_Frm_M_gozaresh_Hogog2.t2.Text))
        rfh.SetParameterValue("name_p", Trim(G_Frm_M_gozaresh_Hogog2.t3.Text))
        ' "taki" shows the slip modally; any other value prints it directly.
        If noe = "taki" Then
            Form_gozaresh.CrystalReportViewer1.ReportSource = rfh
            Form_gozaresh.ShowDialog()

        Else
            ' One copy, uncollated, pages 1 to 1000, with no dialog. This suits the batch loop,
            ' which calls this once per row.
            rfh.PrintToPrinter(1, False, 1, 1000)

        End If
        ' Each slip report is released after use, so a batch run doesn't keep one open report per
        ' row.
        rfh.Close()
        rfh.Dispose()

    End Sub
    ''' <summary>
    ''' Needs exactly one selected row, more than two rows (which only the twelve-month layout has),
    ''' and a current row other than the totals row.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 AndAlso DataGridView1.CurrentCell.RowIndex <> DataGridView1.Rows.Count - 1 Then


                ' "taki" sends the slip to the viewer.
                print_fish(DataGridView1.CurrentCell.RowIndex, "taki")


        Else
            ' Shown when the condition fails, including every time in single-month mode.
            ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If

    End Sub

    ''' <summary>
    ''' Prints slips for all rows except the totals row after a Yes/No confirmation. It only runs
    ''' with more than two rows, that is, in the twelve-month layout.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        If DataGridView1.Rows.Count > 2 Then
            ' Answering No cancels before anything is printed.
            If ShowMessage(1, "آیا می خواهید برای همه پرسنل انتخابی فیش حقوق چاپ شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Return
            End If
            ' Count - 2 stops before the totals row; every month row is printed, even one with no
            ' amounts.
            For j = 0 To DataGridView1.Rows.Count - 2
                print_fish(j, "hame")
            Next

        End If

    End Sub
End Class
