' Builds and fills a payroll summary grid with one column per earning, deduction, outstanding
' loan, loan type and commitment. The column lists come from database definition tables, and the
' people come from another form's grid. On load, frm_lode_aval rebuilds all columns and keeps a
' hidden first row whose cells hold per-column values such as a loan number or priority. It also
' collects the SQL-ready name lists NameMazaya, NameKoSorat and NameTaahodat, then calls frm_lode,
' which adds one row per person plus a total row and passes control to lode. The queries depend on
' the shared code_a, code_sh, code_b, code_da and code_dy values and on the year, month and
' employment-type controls of G_Frm_M_gozaresh_Hogog01a, so these must be set before the form
' loads.
Imports System.Data
Imports System.Globalization
Imports CrystalDecisions.CrystalReports.Engine
Imports calriro
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from nothing. The counter ce always names the index of the next column to
    ''' be added, so Rows(0).Cells(ce) reaches the column just created until the deduction block
    ''' ends.
    ''' </summary>
    Sub frm_lode_aval()


        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        Try
            DataGridView1.Columns.Clear()
        Catch ex As Exception

        End Try
        ' The grid has already been cleared here. When the form is visible and the source list is
        ' empty, the grid is left with no columns at all. On the first load, while the form is
        ' still hidden, the build goes on even with an empty list.
        If G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows.Count < 1 And Me.Visible = True Then Exit Sub
        Dim ce As Integer = 0
        DataGridView1.Columns.Add("Column0", "کد پرسنل")
        ' Rows can only be added once a column exists, so the hidden row is added after Column0.
        ' That row is row 0 and holds per-column values, so person rows start at index 1.
        Try
            DataGridView1.Rows.Clear()
            DataGridView1.Rows.Add("0")
            DataGridView1.Rows(0).Visible = False
        Catch ex As Exception

        End Try

        DataGridView1.Rows(0).Cells(ce).Value = 0
        ce += 1
        DataGridView1.Columns.Add("Column1", "نام و نام خانوادگی")
        DataGridView1.Rows(0).Cells(ce).Value = 0
        ce += 1
        ' Freezing Column1 also freezes the code column to its left, so code and name stay in view
        ' while the wide grid scrolls sideways.
        DataGridView1.Columns("Column1").Frozen = True
        DataGridView1.Columns("Column0").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        DataGridView1.Columns(0).Width = 70
        DataGridView1.Columns(1).Width = 100
        DataGridView1.Columns(1).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.Columns("Column1").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("Column0").SortMode = DataGridViewColumnSortMode.NotSortable

        Dim dt_vam As New DataTable
        Dim dt_mazaya As New DataTable

        DataGridView1.Columns.Add("M" & ce, "کارکرد موثر")
        ' Columns.Add(name, header) creates a text box column, so this cast holds. It limits typed
        ' entries to 10 characters.
        CType(DataGridView1.Columns("M" & ce), DataGridViewTextBoxColumn).MaxInputLength = 10
        DataGridView1.Columns("M" & ce).DefaultCellStyle.Format = "N2"
        DataGridView1.Columns("M" & ce).SortMode = DataGridViewColumnSortMode.NotSortable
        ce += 1
        ' Effective work is left out because it already has its own N2 column above. The remaining
        ' earnings follow in olaviat order, filtered by the five code fields used in every query
        ' here.
        dt_mazaya = objDbfunctions.FunQry("select * from p_av_moarefi_mazaya where name_mazaya<>N'کارکرد موثر'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   order by olaviat  ", ClsFunction.DataType.DataTable)
        ' Builds a quoted list for SQL IN clauses. Two earnings "a" and "b" give N'a',N'b', in the
        ' same order as their columns.
        NameMazaya = ""

        If dt_mazaya.Rows.Count > 0 Then
            Dim i As Integer = 0
            For i = 0 To dt_mazaya.Rows.Count - 1
                If NameMazaya = "" Then
                    NameMazaya = "N'" & Trim(dt_mazaya.Rows(i)("name_mazaya").ToString) & "'"
                Else
                    NameMazaya = NameMazaya & ",N'" & Trim(dt_mazaya.Rows(i)("name_mazaya").ToString) & "'"
                End If
                DataGridView1.Columns.Add("M" & ce, Trim(dt_mazaya.Rows(i)("name_mazaya").ToString))
                CType(DataGridView1.Columns("M" & ce), DataGridViewTextBoxColumn).MaxInputLength = 10
                DataGridView1.Columns("M" & ce).DefaultCellStyle.Format = "N0"
                DataGridView1.Columns("M" & ce).SortMode = DataGridViewColumnSortMode.NotSortable
                ce += 1
            Next
        End If
        DataGridView1.Columns.Add("sum_mazaya", "جمع مزایا")
        DataGridView1.Columns("sum_mazaya").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("sum_mazaya").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(ce).Value = 0
        ce += 1

        DataGridView1.Columns.Add("bime_mashmol", "مشمول بیمه")
        DataGridView1.Columns("bime_mashmol").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("bime_mashmol").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(ce).Value = 0
        ce += 1

        DataGridView1.Columns.Add("bime_mashmol_baznashastagi", "مشمول بازنشستگی")
        DataGridView1.Columns("bime_mashmol_baznashastagi").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("bime_mashmol_baznashastagi").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(ce).Value = 0
        ce += 1

        DataGridView1.Columns.Add("maliat_mashmol", "مشمول مالیات")
        DataGridView1.Columns("maliat_mashmol").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("maliat_mashmol").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(ce).Value = 0
        ce += 1

        DataGridView1.Columns.Add("maliat_mashmol_asli", "مشمول مالیات اصلی")
        DataGridView1.Columns("maliat_mashmol_asli").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("maliat_mashmol_asli").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(ce).Value = 0
        ce += 1

        DataGridView1.Columns.Add("sum_mablag_maliat_gamli", "معوقه مالیات")
        DataGridView1.Columns("sum_mablag_maliat_gamli").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("sum_mablag_maliat_gamli").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(ce).Value = 0
        ce += 1
        ' NameKoSorat starts with the fixed deduction names in column order. Table-driven
        ' deduction names are appended to it later.
        NameKoSorat = "N'معوقه مالیات'"
        DataGridView1.Columns.Add("mablag_maliat", "مالیات")
        DataGridView1.Columns("mablag_maliat").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("mablag_maliat").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(ce).Value = 0
        ce += 1
        NameKoSorat &= ",N'مالیات'"
        DataGridView1.Columns.Add("mogarrymahaval", "مقرری ماه اول")
        DataGridView1.Columns("mogarrymahaval").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("mogarrymahaval").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(ce).Value = 0
        ce += 1
        NameKoSorat &= ",N'مقرری ماه اول'"
        DataGridView1.Columns.Add("mogarrymahaval_gabl", "مقرری ماه اول قبلی")
        DataGridView1.Columns("mogarrymahaval_gabl").SortMode = DataGridViewColumnSortMode.NotSortable
        DataGridView1.Columns("mogarrymahaval_gabl").DefaultCellStyle.Format = "N0"
        DataGridView1.Rows(0).Cells(ce).Value = 0
        ce += 1
        Dim dt_kosorat As New DataTable

        ' Every name that already has a fixed column above is excluded here, so no deduction
        ' appears twice in the grid or in NameKoSorat.
        dt_kosorat = objDbfunctions.FunQry("select * from p_av_moarefi_kosorat where name_kosorat<>N'مشمول بیمه' and name_kosorat<>N'مقرری ماه اول قبلی' and name_kosorat<>N'مقرری ماه اول' and name_kosorat<>N'مالیات' and name_kosorat<>N'معوقه مالیات' and name_kosorat<>N'مشمول مالیات اصلی' and name_kosorat<>N'مشمول بازنشستگی' and name_kosorat<>N'مشمول مالیات'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'     order by olaviat ", ClsFunction.DataType.DataTable)

        If dt_kosorat.Rows.Count > 0 Then
            Dim i As Integer = 0
            For i = 0 To dt_kosorat.Rows.Count - 1
                NameKoSorat &= ",N'" & Trim(dt_kosorat.Rows(i)("name_kosorat").ToString) & "'"
                DataGridView1.Columns.Add("o" & ce, Trim(dt_kosorat.Rows(i)("name_kosorat").ToString))
                CType(DataGridView1.Columns("o" & ce), DataGridViewTextBoxColumn).MaxInputLength = 10
                DataGridView1.Columns("o" & ce).DefaultCellStyle.Format = "N0"
                DataGridView1.Columns("o" & ce).SortMode = DataGridViewColumnSortMode.NotSortable
                ce += 1

            Next
        End If


        Dim dt_vam_koli As New DataTable
        Dim Str_where As String = ""
        Dim codegirande As String = ""

        ' Collects the personnel codes of every listed person as a comma-separated string.
        If G_Frm_M_gozaresh_Hogog01a.Visible = True Then
            For n As Integer = 0 To G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows.Count - 1

                If codegirande = "" Then
                    codegirande = Trim(G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows(n).Cells(0).Value.ToString)
                Else
                    codegirande &= "," & Trim(G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows(n).Cells(0).Value.ToString)
                End If

            Next

        End If
        ' Runs after the loop, so when the single-person form is open, its one code replaces the
        ' whole list.
        If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True Then codegirande = Trim(F_Frm_Ev_Etelaate_Mahane_Fardi2.t6.Text)
        ' Keeps only entries that parse as numbers, written in invariant form, for the IN list.
        ' For example, " 12, 7 ,x" becomes "(12,7)". Empty input becomes "(NULL)", which matches no row.
        codegirande = FormatCodeList(codegirande)
        If codegirande = "" Then codegirande = "NULL"
        codegirande = "(" & codegirande & ")"
        ' Str_where is empty, so the condition starts with the period test. It selects active
        ' loans whose first instalment falls on or before the report period. For t1=1402 with the
        ' sixth month selected, it keeps years before 1402, plus 1402 with month 6 or earlier.
        dt_vam_koli = objDbfunctions.FunQry("select shomare,name_tarkibi from p_mandeye_vam_koli_show where " & Str_where & "  (sale_geste1<" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " or (sale_geste1=" & Val(G_Frm_M_gozaresh_Hogog01a.t1.Text) & " and mahe_geste1<=" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1) & ") )   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and geyre_faal<>'1' and  code_estekhdam='" & Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) & "' and code_girande in " & codegirande & "  ", ClsFunction.DataType.DataTable)

        If dt_vam_koli.Rows.Count > 0 Then

            For i As Integer = 0 To dt_vam_koli.Rows.Count - 1
                Try

                    ' Each outstanding loan gets its own column headed by name_tarkibi. Its loan
                    ' number goes into the hidden row 0 cell. A loan whose column fails to build
                    ' is skipped.
                    DataGridView1.Columns.Add("vam" & ce, Trim(dt_vam_koli.Rows(i).Item(1).ToString))
                    CType(DataGridView1.Columns("vam" & ce), DataGridViewTextBoxColumn).MaxInputLength = 10
                    DataGridView1.Columns("vam" & ce).DefaultCellStyle.Format = "N0"
                    DataGridView1.Rows(0).Cells(ce).Value = Val(dt_vam_koli.Rows(i).Item(0).ToString)
                    ce += 1
                Catch ex As Exception

                End Try
            Next

        End If

        ' dt_vam_koli is reused to hold the loan types, which are not filtered by the code fields.
        ' DefaultView has no sort or filter set, so it follows the olaviat order of the query.
        dt_vam_koli = objDbfunctions.FunQry("select olaviat,name_vam from p_av_moarefi_vam order by  olaviat  ", ClsFunction.DataType.DataTable)
        If dt_vam_koli.Rows.Count > 0 Then
            For i As Integer = 0 To dt_vam_koli.DefaultView.Count - 1
                Try
                    DataGridView1.Columns.Add("o" & ce, Trim(dt_vam_koli.DefaultView.Item(i).Item(1).ToString))
                    CType(DataGridView1.Columns("o" & ce), DataGridViewTextBoxColumn).MaxInputLength = 10
                    DataGridView1.Columns("o" & ce).DefaultCellStyle.Format = "N0"
                    ' The hidden row holds each loan type's olaviat as a number, for example "3"
                    ' becomes 3.
                    DataGridView1.Rows(0).Cells(ce).Value = Val(dt_vam_koli.DefaultView.Item(i).Item(0).ToString)
                    DataGridView1.Columns("o" & ce).SortMode = DataGridViewColumnSortMode.NotSortable
                    ce += 1
                Catch ex As Exception

                End Try
            Next
        End If
        ' From here on, ce runs one above the column count. It only builds unique "t" column names
        ' and is never used to index Rows(0) cells.
        ce += 1
        DataGridView1.Columns.Add("sum_kosorat", "جمع کسورات")
        DataGridView1.Columns("sum_kosorat").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("sum_kosorat").SortMode = DataGridViewColumnSortMode.NotSortable
        ce += 1
        Dim dt_tahodat As New DataTable

        ' Commitment columns are added in olaviat order, and their names are gathered into
        ' NameTaahodat the same way as NameMazaya.
        dt_tahodat = objDbfunctions.FunQry("select * from p_av_moarefi_taahodat   where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by olaviat ", ClsFunction.DataType.DataTable)
        If dt_tahodat.Rows.Count > 0 Then
            Dim i As Integer = 0
            For i = 0 To dt_tahodat.Rows.Count - 1
                If NameTaahodat = "" Then
                    NameTaahodat = "N'" & Trim(dt_tahodat.Rows(i)("name_taahodat").ToString) & "'"
                Else
                    NameTaahodat = NameTaahodat & ",N'" & Trim(dt_tahodat.Rows(i)("name_taahodat").ToString) & "'"
                End If
                DataGridView1.Columns.Add("t" & ce, Trim(dt_tahodat.Rows(i)("name_taahodat").ToString))
                CType(DataGridView1.Columns("t" & ce), DataGridViewTextBoxColumn).MaxInputLength = 10
                DataGridView1.Columns("t" & ce).DefaultCellStyle.Format = "N0"
                DataGridView1.Columns("t" & ce).SortMode = DataGridViewColumnSortMode.NotSortable
                ce += 1

            Next
        End If
        DataGridView1.Columns.Add("sum_tahodatt", "جمع تعهدات")
        DataGridView1.Columns("sum_tahodatt").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("sum_tahodatt").SortMode = DataGridViewColumnSortMode.NotSortable
        ce += 1
        DataGridView1.Columns.Add("sum_daryafti", "خالص پرداختی")
        DataGridView1.Columns("sum_daryafti").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("sum_daryafti").SortMode = DataGridViewColumnSortMode.NotSortable
        ce += 1

        DataGridView1.Columns.Add("maliayat_azafekari", "مالیات اضافه کاری")
        DataGridView1.Columns("maliayat_azafekari").DefaultCellStyle.Format = "N0"
        DataGridView1.Columns("maliayat_azafekari").SortMode = DataGridViewColumnSortMode.NotSortable
        ' This overtime tax column exists for the data but is never shown.
        DataGridView1.Columns("maliayat_azafekari").Visible = False

        ' Adds the person rows once every column is in place, because Rows.Add fills the cells by
        ' column position.
        frm_lode()


    End Sub
    ''' <summary>
    ''' Adds one row per listed person, taking the code and name from the first two cells, then a
    ''' total row, and calls lode. When the source form is hidden and this form is visible, it
    ''' instead removes row 1, the first row after the hidden one, before calling lode.
    ''' </summary>
    Function frm_lode() As Boolean

        If G_Frm_M_gozaresh_Hogog01a.Visible = True Then
            Try
                For i As Integer = 0 To G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows.Count - 1
                    DataGridView1.Rows.Add(Trim(G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows(i).Cells(0).Value.ToString), Trim(G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows(i).Cells(1).Value.ToString))
                Next
                ' The total row always goes last, after every person row.
                DataGridView1.Rows.Add("جمع", "")
                lode()
            Catch ex As Exception

            End Try
        Else
            Try
                ' This branch is taken when the source form is hidden. When this form is not yet
                ' visible, the rows are rebuilt from the source grid.
                If Me.Visible = False Then
                    For i As Integer = 0 To G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows.Count - 1
                        DataGridView1.Rows.Add(Trim(G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows(i).Cells(0).Value.ToString), Trim(G_Frm_M_gozaresh_Hogog01a.DataGridView2.Rows(i).Cells(1).Value.ToString))
                    Next
                    DataGridView1.Rows.Add("جمع", "")
                Else
                    Try
                        DataGridView1.Rows.RemoveAt(1)
                    Catch ex As Exception

                    End Try
                End If
            Catch ex As Exception
                ' If adding rows fails, the first person row is dropped and lode still runs.
                Try
                    DataGridView1.Rows.RemoveAt(1)
                Catch ex1 As Exception

                End Try
            End Try
            lode()
        End If

    End Function
    ''' <summary>
    ''' Clears the rows, reads a company-level flag, sets the alternating row colour, builds the
    ''' grid, then adjusts the menu items and headers.
    ''' </summary>
    Public Sub Form_M_Mohasebe_Hogog_M_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try

        Dim dt_cheks As New DataTable
        ' This query goes through FunQry_sys rather than FunQry. The flag is set to True only when
        ' the company row for id_shercat has the column set to '1'.
        dt_cheks = objDbfunctions.FunQry_sys("select chappayankarvakarayijoda from   shercat where chappayankarvakarayijoda='1' and  id ='" & id_shercat & "'", ClsFunction.DataType.DataTable)
        chappayankarvakarayijodaa = False
        If dt_cheks.Rows.Count > 0 Then chappayankarvakarayijodaa = True

        Dim cellStyle As New DataGridViewCellStyle
        cellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = cellStyle
        ' The grid is built before the menu and header changes, which depend on columns already
        ' existing.
        frm_lode_aval()
        تسهیمبههمهدهیاریهاToolStripMenuItem.Visible = False
        ' This menu item is shown only when the employment type in te1 is 3 and NoeMali is also 3.
        If Val(G_Frm_M_gozaresh_Hogog01a.te1.Text) = 3 And NoeMali = 3 Then تسهیمبههمهدهیاریهاToolStripMenuItem.Visible = True
        If NoeMali <> 3 Then یکپرسنلکارکناندائمیToolStripMenuItem.Visible = False
        Try
            ' Starts at 2 to skip the code and name columns. Only the header text changes, so the
            ' column names used elsewhere keep working.
            For i = 2 To DataGridView1.Columns.Count - 1
                If DataGridView1.Columns(i).HeaderText = "بیمه تامین اجتماعی سهم کارگر" Then DataGridView1.Columns(i).HeaderText = "بیمه تامین اجتماعی"
            Next
        Catch ex As Exception

        End Try


    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Each comma-separated piece is trimmed and parsed as an invariant-culture decimal, and pieces
    ''' that fail are dropped. Decimal keeps its scale, so "12.50" stays "12.50", and "-3" is
    ''' accepted. Input with no valid pieces returns an empty string.
    ''' </summary>
    Private Function FormatCodeList(ByVal codes As String) As String
        Dim parts As New List(Of String)
        For Each part As String In codes.Split(","c)
            Dim value As Decimal
            If Decimal.TryParse(Trim(part), NumberStyles.Number, CultureInfo.InvariantCulture, value) Then
                parts.Add(value.ToString(CultureInfo.InvariantCulture))
            End If
        Next
        Return String.Join(",", parts)
    End Function

    ''' <summary>
    ''' For months 1 to 9, it ignores the argument and returns the month selected in c1, padded to
    ''' two digits. SelectedIndex 2 gives "03", and no selection (-1) gives "00". For months 10 to
    ''' 12, it returns mah unchanged.
    ''' </summary>
    Private Function set_mah(ByVal mah As String) As String
        set_mah = mah
        If Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1) < 10 Then
            set_mah = "0" & Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex + 1)
        End If

    End Function

End Class
